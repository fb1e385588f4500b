<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestFolder

    ''' <summary>
    ''' Makes an empty temporary folder and points the program's Config.txt and RegKey.txt into it.
    ''' </summary>
    Function NewTestFolder() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Folder)
        ConfigPath = IO.Path.Combine(Folder, "Config.txt")
        KeyFilePath = IO.Path.Combine(Folder, "RegKey.txt")
        Return Folder
    End Function

    ''' <summary>
    ''' Runs Action and answers the modal boxes that it opens: each input box gets the next of
    ''' Answers and OK, each message box is closed. Returns the message boxes' captions.
    ''' </summary>
    Function AnswerBoxes(ByVal Action As Action, ByVal ParamArray Answers() As String) As List(Of String)
        Dim Captions As New List(Of String)
        Dim Answered As Integer = 0
        Dim Answerer As New Timer With {.Interval = 100}
        AddHandler Answerer.Tick,
            Sub()
                For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(OpenForm) OpenForm.Modal).ToArray()
                    Dim Input As TextBox = Box.Controls.OfType(Of TextBox)().FirstOrDefault()
                    If Input Is Nothing Then
                        Captions.Add(Box.Text)
                        Box.Close()
                    Else
                        Input.Text = Answers(Answered)
                        Answered += 1
                        Box.AcceptButton.PerformClick()
                    End If
                Next
            End Sub
        Answerer.Start()
        Action()
        Answerer.Stop()
        Return Captions
    End Function

End Module
