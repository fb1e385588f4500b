''' <summary>
''' Collects import options on a form, stores them in Config, then scans a folder for .mp3 and .zip
''' files and turns each file name into a Title, Artist and Disc row in dtFiles. On load, the
''' controls are filled from Config. On OK, the form checks that a folder was chosen, writes the
''' controls back to Config, saves it, runs the import and disposes itself. The import reads its
''' settings only from Config, so Config must be written before the scan starts. The two radio
''' handlers enable the filter inputs only while their own option is chosen.
''' </summary>
Public Class frmImportTitles

  Private Sub frmImportTitles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    If Registered = False Then cbClearCurrentList.Enabled = False   'If not registered, then disable auto clear current list
        '
        '   Init Preselection
        lblPath.Text = Config.ImportPath
        cbSubFolders.Checked = Config.ImportSubFolders
        ddlType.SelectedIndex = Config.ImportTitleFormat
        rbAll.Checked = Config.ImportAll
        rbFilter.Checked = Config.ImportFilter
        txtFilterText.Text = Config.ImportFilterSearchText
        cboField.SelectedItem = Config.ImportFilterSearchField
        rbDateFilter.Checked = Config.ImportDateCheck
        dtpDate.Value = Config.ImportDateCheckMinDate
        cbAutoConvertUnderscores.Checked = Config.ImportAutoConvertUnderscores
        cbAutoCapitalize.Checked = Config.ImportAutoCapitalize
        cbClearCurrentList.Checked = Config.ImportClearCurrentList
    End Sub

    Private Sub rbFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFilter.CheckedChanged
        If rbFilter.Checked = True Then
            txtFilterText.Enabled = True
            cboField.Enabled = True
            ' Focus moves to the search text so the user can type a filter at once.
            txtFilterText.Focus()
        Else
            txtFilterText.Enabled = False
            cboField.Enabled = False
        End If
    End Sub
    Private Sub rbDateFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDateFilter.CheckedChanged
        If rbDateFilter.Checked = True Then
            dtpDate.Enabled = True
            dtpDate.Focus()
        Else
            dtpDate.Enabled = False
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The check runs before anything is saved, so a missing folder leaves Config unchanged.
        If lblPath.Text = "" Then
            MsgBox("You must first select a folder.", MsgBoxStyle.Critical, "Human Error")
            Exit Sub
        End If
        '
        '   Save Preselection
        Config.ImportPath = lblPath.Text
        Config.ImportSubFolders = cbSubFolders.Checked
        Config.ImportTitleFormat = ddlType.SelectedIndex
        Config.ImportAll = rbAll.Checked
        Config.ImportFilter = rbFilter.Checked
        Config.ImportFilterSearchText = txtFilterText.Text
        Config.ImportFilterSearchField = cboField.SelectedItem
        Config.ImportDateCheck = rbDateFilter.Checked
        Config.ImportDateCheckMinDate = dtpDate.Value
        Config.ImportAutoConvertUnderscores = cbAutoConvertUnderscores.Checked
        Config.ImportAutoCapitalize = cbAutoCapitalize.Checked
        Config.ImportClearCurrentList = cbClearCurrentList.Checked
        ' Config is saved before the import, and GoForImport reads only Config, so the saved
        ' values and the scan always agree.
        SaveConfig()
        GoForImport()
        Me.Dispose()
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        FolderBrowserDialog1.ShowDialog()
        ' An empty selection keeps the path already shown.
        If FolderBrowserDialog1.SelectedPath = "" Then Exit Sub
        lblPath.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' Adds a row to dtFiles for each .mp3 and .zip file in Config.ImportPath that passes the
    ''' import filter, its fields read from the file name in Config.ImportTitleFormat.
    ''' </summary>
    Private Sub GoForImport()
        Dim Depth As IO.SearchOption = IO.SearchOption.TopDirectoryOnly
        If Config.ImportSubFolders = True Then Depth = IO.SearchOption.AllDirectories
        ' Without clearing, the new rows are appended to the rows already in the list.
        If Config.ImportClearCurrentList = True Then dtFiles.Clear()
        For Each FileName As String In IO.Directory.GetFiles(Config.ImportPath, "*", Depth)
            Dim Extension As String = LCase(IO.Path.GetExtension(FileName))
            ' The extension is lower-cased first, so ".MP3" and ".Zip" also pass.
            If Extension <> ".mp3" And Extension <> ".zip" Then Continue For
            ' Only the date part of the picker value is compared, so a file written at 09:00 on
            ' the chosen day still passes when the picker holds 14:00.
            If Config.ImportDateCheck = True AndAlso IO.File.GetLastWriteTime(FileName) < Config.ImportDateCheckMinDate.Date Then Continue For
            Dim SongName As String = IO.Path.GetFileNameWithoutExtension(FileName)
            If Config.ImportAutoConvertUnderscores = True Then SongName = Replace(SongName, "_", " ")
            ' A name without the separators that its format needs is taken whole as the Title.
            Dim Title As String = SongName, Artist As String = "", Disc As String = ""
            ' The limit keeps any extra " - " inside the last field. With limit 3, "01 - Artist -
            ' Song - Live" gives Disc "01", Artist "Artist" and Title "Song - Live". Only limit 3
            ' can yield three fields.
            Dim Fields() As String = Split(SongName, " - ", IIf(Config.ImportTitleFormat = TitleFormat.MP3G_Standard, 3, 2))
            If UBound(Fields) = 2 Then
                Disc = Fields(0)
                Artist = Fields(1)
                Title = Fields(2)
            ElseIf UBound(Fields) = 1 And Config.ImportTitleFormat = TitleFormat.MP3_Standard Then
                Artist = Fields(0)
                Title = Fields(1)
            ElseIf UBound(Fields) = 1 And Config.ImportTitleFormat = TitleFormat.MP3G_Zipped Then
                ' The last word after the separator is the DiscID, the words before it the Artist.
                Title = Fields(0)
                Fields(1) = Trim(Fields(1))
                Artist = Strings.Left(Fields(1), InStrRev(Fields(1), " "))
                ' If the text has no space, InStrRev returns 0, so Artist is empty and the whole
                ' text becomes Disc. For example, "Some Artist SC12" gives Artist "Some Artist "
                ' (trimmed below) and Disc "SC12".
                Disc = Mid(Fields(1), InStrRev(Fields(1), " ") + 1)
            End If
            Title = Trim(Title)
            Artist = Trim(Artist)
            If Config.ImportAutoCapitalize = True Then
                Title = Capitalize(Title)
                Artist = Capitalize(Artist)
            End If
            Dim Song As DataRow = dtFiles.NewRow()
            Song("Title") = Title
            Song("Artist") = Artist
            Song("Disc") = Trim(Disc)
            ' The filter runs after parsing, so it matches the named column of the new row,
            ' ignoring case. A row that fails is dropped before the trial limit is counted.
            If Config.ImportFilter = True AndAlso InStr(Song(Config.ImportFilterSearchField), Config.ImportFilterSearchText, CompareMethod.Text) = 0 Then Continue For
            ' The count includes rows kept from earlier imports, so a full list adds nothing. The
            ' message is shown once, and then the scan stops.
            If Registered = False And dtFiles.Rows.Count >= UnregisteredLimit Then
                MsgBox("Trial mode lists at most " & UnregisteredLimit & " songs.", MsgBoxStyle.Information, "Trial Mode")
                Exit For
            End If
            dtFiles.Rows.Add(Song)
        Next
    End Sub

    ''' <summary>
    ''' Upper-cases the first letter of every word, and the letter after a leading "Mc", leaving
    ''' the other letters as they are: "mcgraw, tim" gives "McGraw, Tim".
    ''' </summary>
    Private Function Capitalize(ByVal Text As String) As String
        Dim Words() As String = Split(Text, " ")
        For WordNumber As Integer = 0 To UBound(Words)
            ' An empty word, left by consecutive spaces, stays empty, so Join restores the
            ' original spacing.
            Words(WordNumber) = UCase(Strings.Left(Words(WordNumber), 1)) & Mid(Words(WordNumber), 2)
            ' This runs after the first letter is raised, so "mcgraw" becomes "Mcgraw" first, then
            ' "McGraw". A bare "Mc" stays as it is.
            If Strings.Left(Words(WordNumber), 2) = "Mc" Then Words(WordNumber) = "Mc" & UCase(Mid(Words(WordNumber), 3, 1)) & Mid(Words(WordNumber), 4)
        Next
        Return Join(Words, " ")
    End Function

End Class
