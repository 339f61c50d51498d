' A STAND-IN FOR WINDOWS' REGEDIT, WHICH CAN'T BE HAD HERE. IT SERVES ONLY THE TWO CALLS THAT WLMBST
' MAKES, ON THE SAME REGISTRY THAT THE PROGRAM USES (MONO'S UNDER HKEY_CURRENT_USER):
'   /E FILE KEY   WRITES KEY, ITS SUBKEYS AND THEIR VALUES TO FILE IN .REG FORM
'   /S FILE       READS SUCH A FILE BACK, CREATING THE KEYS AND SETTING THE VALUES, SILENTLY
Module Regedit

    Const Hive As String = "HKEY_CURRENT_USER\"

    Function Main(ByVal args() As String) As Integer
        If args(0).ToLower() = "/e" Then Return Export(args(1), args(2))
        If args(0).ToLower() = "/s" Then Import(args(1))
        Return 0
    End Function

    Function Export(ByVal file As String, ByVal key As String) As Integer
        Dim root As RegistryKey = Registry.CurrentUser.OpenSubKey(key.Substring(Hive.Length))
        ' LIKE REGEDIT, A KEY THAT ISN'T THERE WRITES NO FILE.
        If root Is Nothing Then Return 1
        Using sw As New System.IO.StreamWriter(file)
            sw.WriteLine("Windows Registry Editor Version 5.00")
            WriteKey(sw, root, key)
        End Using
        Return 0
    End Function

    Sub WriteKey(ByVal sw As System.IO.StreamWriter, ByVal k As RegistryKey, ByVal path As String)
        sw.WriteLine()
        sw.WriteLine("[" & path & "]")
        For Each name As String In k.GetValueNames()
            Dim v As Object = k.GetValue(name)
            Dim text As String
            If TypeOf v Is Integer Then
                text = "dword:" & CInt(v).ToString("x8")
            Else
                text = Quote(CStr(v))
            End If
            sw.WriteLine(If(name = "", "@", Quote(name)) & "=" & text)
        Next
        For Each subName As String In k.GetSubKeyNames()
            WriteKey(sw, k.OpenSubKey(subName), path & "\" & subName)
        Next
    End Sub

    Function Quote(ByVal s As String) As String
        Return Chr(34) & s.Replace("\", "\\").Replace(Chr(34), "\" & Chr(34)) & Chr(34)
    End Function

    Sub Import(ByVal file As String)
        Dim k As RegistryKey = Nothing
        For Each line As String In System.IO.File.ReadAllLines(file)
            If line.StartsWith("[" & Hive) Then
                k = Registry.CurrentUser.CreateSubKey(line.Substring(Hive.Length + 1, line.Length - Hive.Length - 2))
            ElseIf k IsNot Nothing AndAlso (line.StartsWith("@=") OrElse line.StartsWith(Chr(34))) Then
                Dim i As Integer = 0
                Dim name As String = If(line.StartsWith("@"), "", Unquote(line, i))
                Dim data As String = line.Substring(line.IndexOf("=", i) + 1)
                If data.StartsWith("dword:") Then
                    k.SetValue(name, Convert.ToInt32(data.Substring(6), 16))
                Else
                    k.SetValue(name, Unquote(data, 0))
                End If
            End If
        Next
    End Sub

    ' READS THE QUOTED TEXT THAT STARTS AT S(I), UNDOING THE \ ESCAPES, AND LEAVES I AFTER ITS CLOSING QUOTE.
    Function Unquote(ByVal s As String, ByRef i As Integer) As String
        Dim sb As New System.Text.StringBuilder()
        i += 1
        While s(i) <> Chr(34)
            If s(i) = "\" Then i += 1
            sb.Append(s(i))
            i += 1
        End While
        i += 1
        Return sb.ToString()
    End Function
End Module
