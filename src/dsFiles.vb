''' <summary>
''' The song list: one row a song, with the fields that the import fills and filters on.
''' </summary>
Public Class dsFiles
    Inherits DataSet

    Public Class FilesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Files")
            Columns.Add("Title")
            Columns.Add("Artist")
            Columns.Add("Disc")
        End Sub
    End Class

End Class
