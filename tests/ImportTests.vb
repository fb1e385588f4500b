Public Class ImportTests

    Private ReadOnly Folder As String = NewTestFolder()

    Public Sub New()
        LoadConfig()
        RegistrationCheck()
    End Sub

    ''' <summary>
    ''' Makes empty files of these names, imports them through the dialog after SetUp has set its
    ''' controls, and returns the song list as sorted "Title|Artist|Disc" lines.
    ''' </summary>
    Private Function Import(ByVal SetUp As Action(Of frmImportTitles), ByVal ParamArray Names() As String) As String()
        For Each Name As String In Names
            Dim Path As String = IO.Path.Combine(Folder, Name)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Path))
            IO.File.WriteAllText(Path, "")
        Next
        Dim Dialog As New frmImportTitles
        Dialog.Show()
        Dialog.lblPath.Text = Folder
        If SetUp IsNot Nothing Then SetUp(Dialog)
        Dialog.cmdOK.PerformClick()
        Return dtFiles.Rows.Cast(Of DataRow)().Select(Function(Row) $"{Row("Title")}|{Row("Artist")}|{Row("Disc")}").OrderBy(Function(Line) Line).ToArray()
    End Function

    <Theory>
    <InlineData(0, "Hello - Tim McGraw SC1234.mp3", "Hello|Tim McGraw|SC1234")>
    <InlineData(1, "SC100 - Abba - Waterloo.zip", "Waterloo|Abba|SC100")>
    <InlineData(2, "Abba - Waterloo.mp3", "Waterloo|Abba|")>
    <InlineData(1, "Abba - Waterloo.mp3", "Abba - Waterloo||")>
    Public Sub NamesAreSplitInTheChosenFormat(ByVal Format As Integer, ByVal Name As String, ByVal Song As String)
        Assert.Equal({Song}, Import(Sub(Dialog) Dialog.ddlType.SelectedIndex = Format, Name))
    End Sub

    <Fact>
    Public Sub UnderscoresBecomeSpacesAndWordsAreCapitalized()
        Assert.Equal({"Hello World|McGraw, Tim|SC1"}, Import(Nothing, "hello_world_-_mcgraw,_tim_SC1.mp3"))
    End Sub

    <Fact>
    Public Sub WordFilterKeepsSongsWhoseFieldContainsTheWord()
        Dim Songs = Import(Sub(Dialog)
                               Dialog.rbFilter.Checked = True
                               Dialog.txtFilterText.Text = "ABBA"
                               Dialog.cboField.SelectedItem = "Artist"
                           End Sub, "Abba Gold - Tim SC1.mp3", "Waterloo - Abba SC2.mp3")
        Assert.Equal({"Waterloo|Abba|SC2"}, Songs)
    End Sub

    <Fact>
    Public Sub DateFilterKeepsFilesWrittenOnOrAfterTheDate()
        IO.File.WriteAllText(IO.Path.Combine(Folder, "Old - Tim SC1.mp3"), "")
        IO.File.SetLastWriteTime(IO.Path.Combine(Folder, "Old - Tim SC1.mp3"), New Date(2005, 1, 1))
        Dim Songs = Import(Sub(Dialog)
                               Dialog.rbDateFilter.Checked = True
                               Dialog.dtpDate.Value = Today
                           End Sub, "New - Tim SC2.mp3")
        Assert.Equal({"New|Tim|SC2"}, Songs)
    End Sub

    <Fact>
    Public Sub SubFoldersAreSearchedOnlyWhenChecked()
        Dim Names() As String = {"Top - Tim SC1.mp3", "Top - Tim SC1.cdg", IO.Path.Combine("sub", "Deep - Tim SC2.zip")}
        Assert.Equal({"Deep|Tim|SC2", "Top|Tim|SC1"}, Import(Nothing, Names))
        Assert.Equal({"Top|Tim|SC1"}, Import(Sub(Dialog) Dialog.cbSubFolders.Checked = False))
    End Sub

    <Fact>
    Public Sub UncheckedClearAppendsToTheList()
        Import(Nothing, "First - Tim SC1.mp3")
        Dim Songs = Import(Sub(Dialog) Dialog.cbClearCurrentList.Checked = False)
        Assert.Equal({"First|Tim|SC1", "First|Tim|SC1"}, Songs)
        Assert.Equal({"First|Tim|SC1"}, Import(Sub(Dialog) Dialog.cbClearCurrentList.Checked = True))
    End Sub

    <Fact>
    Public Sub TrialModeStopsTheListAtTheLimitWithAMessage()
        dtFiles.Clear()
        For Song As Integer = 2 To UnregisteredLimit
            dtFiles.Rows.Add("Song", "Tim", Song)
        Next
        Dim Songs() As String = Nothing
        Dim Captions = AnswerBoxes(Sub() Songs = Import(Sub(Dialog) Dialog.cbClearCurrentList.Checked = False, "A - Tim SC1.mp3", "B - Tim SC1.mp3"))
        Assert.Equal(UnregisteredLimit, Songs.Length)
        Assert.Equal({"Trial Mode"}, Captions)
    End Sub

End Class
