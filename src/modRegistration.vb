Module modRegistration

    Public Const ProductCode As String = "SLC2" 'unique code used to identify the software (registration purposes only)
    Public KeyFilePath As String = Application.StartupPath & "\RegKey.txt"  'path of the key file
    Public Const RegistrationAlgorithmNumber As Integer = 1994  'algorithm number (used in key calculation)
    Public Registered As Boolean
    Public RegisteredTo As String
    Public RegisteredKey As Integer

    Public Sub RegistrationCheck()

        Dim sRegTo, sRegKey As String
        Dim DateString As String
        Dim dDate As Date
        Dim RegToASC, NumberStart, RegKey As Integer
        Try
            If IO.File.Exists(KeyFilePath) = True Then
                FileOpen(1, KeyFilePath, OpenMode.Input)
                Input(1, sRegTo)
                Input(1, sRegKey)
                Input(1, DateString)
                FileClose(1)
                RegKey = Val(sRegKey)
                'check timestamp
                dDate = IO.File.GetCreationTime(KeyFilePath)
                ' The third field must match the file's creation time as DayOfYear * 1967 +
                ' Millisecond * 77, e.g. day 100 at 5 ms gives 197085; CreateKey writes this
                ' value.
                If Val(DateString) <> (dDate.DayOfYear * 1967) + (dDate.Millisecond * 77) Then
                    sRegTo = "None"
                    RegKey = 0
                    GoTo RegistrationDone
                End If
            Else
                sRegTo = "None"
                RegKey = 0
            End If
        Catch ex As Exception
            sRegTo = "None"
            RegKey = 0
        End Try
RegistrationDone:
        sRegTo = Trim(sRegTo)
        'calculate the ASCII code value of the name
        RegToASC = 0
        For NumberStart = 1 To Len(sRegTo)
            RegToASC = RegToASC + Asc(Mid$(sRegTo, NumberStart, 1))
        Next NumberStart
        ' A missing or unreadable file, or a timestamp mismatch, arrives here as name "None" with
        ' key 0, which ValidateKey rejects, so the program runs in trial mode.
        If ValidateKey(sRegTo, RegKey) = True Then
            Registered = True
            RegisteredTo = sRegTo
            RegisteredKey = RegKey
        Else
            Registered = False
            RegisteredTo = "Trial Mode"
            RegisteredKey = 0
        End If
    End Sub
    'this tests validity of key AND validity of name
    Public Function ValidateKey(ByVal Name As String, ByVal Key As Integer) As Boolean

        Dim RegToASC, NumberStart, Test As Integer
        Name = Trim(Name)
        ' A key of 0 is always rejected, so 0 can stand for "no key" elsewhere.
        If Name = "" Or Name Is Nothing Or Key = Nothing Or Key = 0 Then
            Return False
        End If
        RegToASC = 0
        For NumberStart = 1 To Len(Name)
            RegToASC = RegToASC + Asc(Mid$(Name, NumberStart, 1))
        Next NumberStart
        ' The expected key is the sum of the trimmed name's character codes, times
        ' RegistrationAlgorithmNumber, plus a fixed offset.
        Test = (RegToASC * RegistrationAlgorithmNumber) + 12151967
        If Key = Test Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the name, the key and the timestamp field to KeyFilePath without checking the key,
    ''' and returns False on any file error.
    ''' </summary>
    Public Function CreateKey(ByVal Name As String, ByVal Key As Integer) As Boolean

        Dim dDate As Date
        Try
            If IO.File.Exists(KeyFilePath) = True Then IO.File.Delete(KeyFilePath)
            ' The empty file is created first so that it has a creation time to read and encode
            ' into the third field.
            FileOpen(1, KeyFilePath, OpenMode.Output, OpenAccess.Write)
            FileClose(1)
            'set timestamp
            dDate = IO.File.GetCreationTime(KeyFilePath)
            FileOpen(1, KeyFilePath, OpenMode.Output, OpenAccess.Write)
            Write(1, Name)
            Write(1, Key.ToString)
            Write(1, Trim(Str((dDate.DayOfYear * 1967) + (dDate.Millisecond * 77))))
            FileClose(1)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    'this function checks to see if "RegisteredTo" is a pirated key
    'In other words - a key is valid according to this software, but not according to the web site. If this is the case, then the key file is deleted and the software is placed in trial mode ONLY
    Public Function PiratedKeyCheck()

        ' Only a key that already passes the local check is sent for the online check.
        If Registered = False Then
            Exit Function
        End If
        Dim strResponse As String
        Try
            Dim proxy As New com.privitrasystems.activation.Activation
            proxy.Timeout = 2000
            strResponse = proxy.CheckRegistration(ProductCode, RegisteredTo, RegisteredKey)
        Catch ex As Exception
            ' A timeout or any service error leaves the registration as it is.
            Exit Function
        End Try
        ' Any reply other than exactly "Pass" deletes the key file and switches to trial mode;
        ' RegisteredKey keeps its value.
        If strResponse <> "Pass" Then
            IO.File.Delete(KeyFilePath)
            Registered = False
            RegisteredTo = "Trial Mode"
        End If
    End Function

End Module
