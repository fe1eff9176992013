''' <summary>
''' Start with the system (OCx64 Options and welcome window): asks whether Operation Center is to
''' start with Windows and writes or removes its value under the current user's Run key.
''' </summary>
Public Module Module1
    Const App = "Operation Center x64 Platform"
    Const RunKey = "Software\Microsoft\Windows\CurrentVersion\Run"
    ''' <summary>This program's folder: under Mono a Shell path with "\" is kept only in the assembly's location.</summary>
    ReadOnly Ordner As String = IO.Path.GetDirectoryName(GetType(Module1).Assembly.Location.Replace("\"c, "/"c))

    Sub Main()
        Dim antwort As MsgBoxResult
        If GetSetting(App, "Boot", "Language", "") = "EN" Then
            antwort = MsgBox("Should Operation Center be started automatically when Windows starts?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Operation Center")
        Else
            antwort = MsgBox("Soll Operation Center beim Start von Windows automatisch ausgeführt werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Operation Center")
        End If
        autostart(antwort = MsgBoxResult.Yes)
    End Sub

    ''' <summary>On: the Run value starts OCx64.exe from this folder; off: the value is removed.</summary>
    Public Sub autostart(ByVal an As Boolean)
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKey)
            If an Then
                k.SetValue(App, """" & IO.Path.Combine(Ordner, "OCx64.exe") & """")
            Else
                k.DeleteValue(App, False)
            End If
        End Using
    End Sub
End Module
