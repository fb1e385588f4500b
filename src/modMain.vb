' Holds the program's shared state, starts the main form, and persists part of the configuration
' to a text file beside the executable. LoadConfig first fills Config with defaults and then
' overwrites the stored fields from that file. SaveConfig writes the same fields in the same
' order, so the two routines must be changed together. Both use VB file number 1, so neither
' should run while that number is open elsewhere.
Imports System.IO

Module modMain

    ''' <summary>
    ''' Application.StartupPath is the folder of the running executable, so each installation keeps
    ''' its own settings.
    ''' </summary>
    Public ConfigPath As String = Application.StartupPath & "\Config.txt"

    <STAThread()> _
    Public Sub Main()
        Application.EnableVisualStyles()
        ' Application.Run blocks until frmMAIN closes, so Main ends when the main form is closed.
        Application.Run(New frmMAIN)
    End Sub

    ''' <summary>
    ''' File name formats, in the order of the items in frmImportTitles.ddlType.
    ''' </summary>
    Public Enum TitleFormat
        ''' <summary>
        ''' SaveConfig stores these numeric values, so renumbering members would change how existing
        ''' config files are read back.
        ''' </summary>
        MP3G_Zipped = 0     'Title - Artist DiscID
        MP3G_Standard = 1   'DiscID - Artist - Title
        MP3_Standard = 2    'Artist - Title
    End Enum

    ''' <summary>
    ''' Only ImportPath, the two custom messages, ImportTitleFormat and the Book fields are saved.
    ''' The other Import fields reset to LoadConfig's defaults on every start.
    ''' </summary>
    Public Structure ConfigurationType
        Dim ImportPath As String
        Dim ImportTitleFormat As TitleFormat
        Dim CustomMessageLEFT As String
        Dim CustomMessageRIGHT As String
        Dim ImportSubFolders As Boolean
        Dim ImportClearCurrentList As Boolean
        Dim ImportAll As Boolean
        Dim ImportFilter As Boolean
        Dim ImportFilterSearchText As String
        Dim ImportFilterSearchField As String
        Dim ImportDateCheck As Boolean
        Dim ImportDateCheckMinDate As Date
        Dim ImportAutoConvertUnderscores As Boolean
        Dim ImportAutoCapitalize As Boolean

        Dim BookPageColumnCount As Integer
        Dim BookDataColumnCount As Integer
        Dim BookSortByField As String
        Dim BookUseUniqueSongs As Boolean
        Dim BookUseArtistGrouping As Boolean
        Dim BookDataColumn1Field As String
        Dim BookDataColumn2Field As String
        Dim BookDataColumn3Field As String
        Dim BookDataColumn1Align As Integer
        Dim BookDataColumn2Align As Integer
        Dim BookDataColumn3Align As Integer
        Dim BookDataColumn1Width As Integer
        Dim BookDataColumn2Width As Integer
        Dim BookDataColumn3Width As Integer
        Dim BookFontSize As Integer
        Dim BookLimitVersions As Boolean
        Dim BookVersionsLimit As Integer

        Dim BookPreset As Integer
    End Structure

    Public Config As ConfigurationType

    Public Sub LoadConfig()

        ' Defaults are set before reading so that every field has a value when the file is missing
        ' or a read fails partway. The column counts, widths, alignments and similar fields get no
        ' default here and stay at zero or Nothing in that case.
        Config.BookPreset = 1

        Config.BookFontSize = 0

        Config.CustomMessageLEFT = ""
        Config.CustomMessageRIGHT = ""

        Config.ImportPath = "C:\"
        Config.ImportSubFolders = True
        Config.ImportTitleFormat = TitleFormat.MP3G_Zipped
        Config.ImportAll = True
        Config.ImportFilter = False
        Config.ImportFilterSearchText = ""
        Config.ImportFilterSearchField = "Title"
        Config.ImportDateCheck = False
        Config.ImportDateCheckMinDate = Now()
        Config.ImportAutoConvertUnderscores = True
        Config.ImportAutoCapitalize = True
        Config.ImportClearCurrentList = True

        ' The fields are read in exactly the order SaveConfig writes them, one Input per Write.
        ' Inserting a field in one list but not the other shifts every later value. Errors are
        ' swallowed, so fields read before a failure keep the file's values and the rest keep the
        ' defaults above.
        Try
            If IO.File.Exists(ConfigPath) = True Then
                'read last settings from the config file
                FileOpen(1, ConfigPath, OpenMode.Input)
                Input(1, Config.ImportPath)
                Input(1, Config.CustomMessageLEFT)
                Input(1, Config.CustomMessageRIGHT)
                Input(1, Config.ImportTitleFormat)
                Input(1, Config.BookPreset)
                Input(1, Config.BookPageColumnCount)
                Input(1, Config.BookDataColumnCount)
                Input(1, Config.BookSortByField)
                Input(1, Config.BookUseUniqueSongs)
                Input(1, Config.BookUseArtistGrouping)
                Input(1, Config.BookDataColumn1Field)
                Input(1, Config.BookDataColumn2Field)
                Input(1, Config.BookDataColumn3Field)
                Input(1, Config.BookDataColumn1Align)
                Input(1, Config.BookDataColumn2Align)
                Input(1, Config.BookDataColumn3Align)
                Input(1, Config.BookDataColumn1Width)
                Input(1, Config.BookDataColumn2Width)
                Input(1, Config.BookDataColumn3Width)
                Input(1, Config.BookFontSize)
                Input(1, Config.BookLimitVersions)
                Input(1, Config.BookVersionsLimit)
            End If
        Catch ex As Exception
        End Try

        ' The file is closed outside the Try, so it is closed whether or not reading succeeded.
        FileClose(1)

    End Sub

    Public Sub SaveConfig()

        ' The file is rewritten from scratch on every save.
        If IO.File.Exists(ConfigPath) = True Then IO.File.Delete(ConfigPath)

        ' Write emits comma-delimited, quoted values that Input can parse back into the matching
        ' field types. There is no Try here, so any I/O error reaches the caller.
        FileOpen(1, ConfigPath, OpenMode.Output, OpenAccess.Write)
        Write(1, Config.ImportPath)
        Write(1, Config.CustomMessageLEFT)
        Write(1, Config.CustomMessageRIGHT)
        Write(1, Config.ImportTitleFormat)
        Write(1, Config.BookPreset)
        Write(1, Config.BookPageColumnCount)
        Write(1, Config.BookDataColumnCount)
        Write(1, Config.BookSortByField)
        Write(1, Config.BookUseUniqueSongs)
        Write(1, Config.BookUseArtistGrouping)
        Write(1, Config.BookDataColumn1Field)
        Write(1, Config.BookDataColumn2Field)
        Write(1, Config.BookDataColumn3Field)
        Write(1, Config.BookDataColumn1Align)
        Write(1, Config.BookDataColumn2Align)
        Write(1, Config.BookDataColumn3Align)
        Write(1, Config.BookDataColumn1Width)
        Write(1, Config.BookDataColumn2Width)
        Write(1, Config.BookDataColumn3Width)
        Write(1, Config.BookFontSize)
        Write(1, Config.BookLimitVersions)
        Write(1, Config.BookVersionsLimit)
        FileClose(1)

    End Sub
    Public S As String  'general purpose string variable
    Public X As Long    'general purpose long integer variable
    Public Cancelled As Boolean

    Public dtFiles As New dsFiles.FilesDataTable
    Public CurrentRecord As Long

    Public dvSongs As DataView

    Public Const UnregisteredLimit As Long = 1000

End Module
