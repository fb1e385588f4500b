Public Class ProgramTests

    Public Sub New()
        NewTestFolder()
    End Sub

    <Fact>
    Public Sub MainWindowStartsInTrialModeWithTheSongGrid()
        Using MainForm As New frmMAIN
            MainForm.Show()
            Assert.EndsWith("Trial Mode", MainForm.Text)
            Assert.Same(dvSongs, MainForm.grdSongs.DataSource)
            Assert.Same(dtFiles, dvSongs.Table)
            dtFiles.Clear()
            dtFiles.Rows.Add("Waterloo", "Abba", "SC1")
            Assert.Equal(1, MainForm.grdSongs.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterRefusesANameAndKeyThatDoNotMatch()
        Using MainForm As New frmMAIN
            MainForm.Show()
            Assert.Equal({"Register"}, AnswerBoxes(AddressOf MainForm.mnuRegister.PerformClick, "Tim", "12345"))
            Assert.False(IO.File.Exists(KeyFilePath))
            Assert.EndsWith("Trial Mode", MainForm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackAndUnsavedImportOptionsReturnToDefaults()
        LoadConfig()
        Config.ImportPath = "/music"
        Config.CustomMessageLEFT = "left"
        Config.ImportTitleFormat = TitleFormat.MP3_Standard
        Config.BookSortByField = "Artist"
        Config.BookUseUniqueSongs = True
        Config.BookVersionsLimit = 3
        Config.ImportSubFolders = False
        Config.ImportFilterSearchText = "abba"
        SaveConfig()
        Config = New ConfigurationType
        LoadConfig()
        Assert.Equal("/music", Config.ImportPath)
        Assert.Equal("left", Config.CustomMessageLEFT)
        Assert.Equal(TitleFormat.MP3_Standard, Config.ImportTitleFormat)
        Assert.Equal("Artist", Config.BookSortByField)
        Assert.True(Config.BookUseUniqueSongs)
        Assert.Equal(3, Config.BookVersionsLimit)
        Assert.True(Config.ImportSubFolders)
        Assert.Equal("", Config.ImportFilterSearchText)
    End Sub

    <Theory>
    <InlineData("no key file")>
    <InlineData("invalid key")>
    <InlineData("wrong timestamp")>
    Public Sub KeyFilesThatFailTheCheckLeaveTrialMode(ByVal KeyFile As String)
        If KeyFile = "invalid key" Then Assert.True(CreateKey("Tim", 12345))
        If KeyFile = "wrong timestamp" Then IO.File.WriteAllText(KeyFilePath, """Tim"",""12345"",""1""")
        RegisteredTo = ""
        RegistrationCheck()
        Assert.False(Registered)
        Assert.Equal("Trial Mode", RegisteredTo)
        Assert.Equal(0, RegisteredKey)
    End Sub

    <Fact>
    Public Sub DownloadFileReturnsTheServersTextOrNothingWhenRefused()
        Dim Server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Server.Start()
        Dim Url As String = "http://127.0.0.1:" & CType(Server.LocalEndpoint, Net.IPEndPoint).Port & "/list.txt"
        Dim Serving = Threading.Tasks.Task.Run(
            Sub()
                Using Client = Server.AcceptTcpClient(), Stream = Client.GetStream()
                    Dim Request(4095) As Byte
                    Stream.Read(Request, 0, Request.Length)
                    Dim Response = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: 5" & vbCrLf & vbCrLf & "hello")
                    Stream.Write(Response, 0, Response.Length)
                End Using
            End Sub)
        Assert.Equal("hello", DownloadFile(Url))
        Serving.Wait()
        Server.Stop()
        Assert.Null(DownloadFile(Url))
    End Sub

End Class
