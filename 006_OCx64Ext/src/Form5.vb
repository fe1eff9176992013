Imports Microsoft.Win32

Public Class Form5
    Public Sub getInstalledNetVersion()
        ' If the key is absent, key is Nothing and GetValue throws; execution continues with
        ' objRelease Nothing.
        On Error Resume Next
        Dim NET_MISSING As Integer
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full\", False)
        Dim objRelease As Object = key.GetValue("Release")

        NET_MISSING = 1
        If objRelease = 0 Or objRelease = Nothing Then
            ' Without the setup key (e.g. on Mono) the running runtime tells: 4.0.30319.34000 and
            ' above is 4.5.2 or later.
            If Environment.Version >= New Version(4, 0, 30319, 34000) Then NET_MISSING = 0
        Else
            ' Release 379893 is the lowest value for .NET 4.5.2.
            If (objRelease) >= 379893 Then
                NET_MISSING = 0
            End If
        End If

        If NET_MISSING = 1 Then
            ' The stored flag is the inverse of NET_MISSING: 0 means missing, 1 means present.
            SaveSetting("Operation Center x64 Platform", "Temporary", ".net452", 0)
            Dim result As Object
            ' "1" selects English; any other value shows German.
            If Form1.lang.Text = "1" Then
                result = MsgBox("To use this feature you must install Microsoft .net Framework 4.5.2 or higher." & vbNewLine & vbNewLine & "Do you want to install the Microsoft .net Framework 4.5.2 now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton1, "Component required")
            Else
                result = MsgBox("Für die Nutzung dieser Funktion muss das Microsoft .net Framework 4.5.2 oder höher installiert werden." & vbNewLine & vbNewLine & "Möchten Sie das Microsoft .net Framework 4.5.2 jetzt installieren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton1, "Komponente erforderlich")
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Temporary", ".net452", 1)
        End If
        Application.Exit()
    End Sub

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

End Class
