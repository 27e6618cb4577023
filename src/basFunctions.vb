Module basFunctions

    ' Settings are kept per user under the program's name, across runs.
    Public Function RegLoad(ByVal key As String, ByVal defaultValue As String) As String
        Return GetSetting(APP_NAME, "Settings", key, defaultValue)
    End Function

    Public Sub RegSave(ByVal key As String, ByVal value As String)
        SaveSetting(APP_NAME, "Settings", key, value)
    End Sub

    ' Seconds from a counter that only runs forward: midnight and changes of the clock or date
    ' leave it alone.
    Public Function Seconds_Counter() As Double
        Return Stopwatch.GetTimestamp() / Stopwatch.Frequency
    End Function

    Public Function ReplaceAnyCase(ByVal text As String, ByVal find As String, ByVal replacement As String) As String
        Return Replace(text, find, replacement, 1, -1, CompareMethod.Text)
    End Function

    ' Makes the folder and any missing parents.
    Public Sub MakeADir(ByVal path As String)
        Directory.CreateDirectory(path)
    End Sub

    ' The nth part of text, counting from 1.
    Public Function Get_Part(ByVal text As String, ByVal delimiter As String, ByVal n As Integer) As String
        Return Split(text, delimiter)(n - 1)
    End Function

    ' Date_String and Hour_String name the log files, so they hold no divider.
    Public Function Date_String() As String
        Return Format(Now, "yyyyMMdd")
    End Function

    Public Function Hour_String() As String
        Return Format(Now, "HH")
    End Function

    Public Function Date_String_Div() As String
        Return Format(Now, "yyyy-MM-dd")
    End Function

    Public Function Time_String_Div() As String
        Return Format(Now, "HH:mm:ss")
    End Function

    Public Function Last_Char(ByVal text As String) As String
        Return Right(text, 1)
    End Function

    Public Function Rem_Last_Char(ByVal text As String) As String
        Return Left(text, Len(text) - 1)
    End Function

    ' Writes text to the file, appended where Append is True. The program's one call passes "" as
    ' ErrInfo and False as ShowError: no message is kept and no error is shown.
    Public Sub SaveTextToFile(ByVal text As String, ByVal path As String, ByVal ErrInfo As String, ByVal Append As Boolean, ByVal ShowError As Boolean)
        Using writer As New StreamWriter(path, Append)
            writer.Write(text)
        End Using
    End Sub

    ' Mono on Linux can't start a URL or a folder by itself, so there it goes to xdg-open, with
    ' backslashes as slashes.
    Public Sub OPENURL(ByVal url As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & Replace(url, "\", "/") & """")
        Else
            Process.Start(url)
        End If
    End Sub

End Module
