''' <summary>
''' Restores the basic settings (OCx64 Options, Form25.Button9). /reset: the Settings go back to
''' their defaults; /resetall: the licence as well goes back to the unregistered state. The suite is
''' closed first (Quit_all) and OCx64 is started again afterwards.
''' </summary>
Public Module Module1
    Const App = "Operation Center x64 Platform"
    ''' <summary>The unregistered licence state, as OCx64 writes it when a licence has expired.</summary>
    Const Unregistriert = "6400000008020400000000000103a_00000000ccccc813000000000007800"
    ''' <summary>This program's folder: under Mono a Shell path with "\" is kept only in the assembly's location.</summary>
    ReadOnly Ordner As String = IO.Path.GetDirectoryName(GetType(Module1).Assembly.Location.Replace("\"c, "/"c))

    Sub Main()
        Dim s As String = LCase(Trim(Command()))
        If s <> "/reset" And s <> "/resetall" Then Exit Sub
        ' OCx64 reads Quit_all every 5 s (Timer8); the editor, FTP and photo programs close too.
        SaveSetting(App, "Temporary", "Quit_all", 1)
        Threading.Thread.Sleep(6000)
        Dim bis As Date = Now.AddSeconds(10)
        Do While Process.GetProcessesByName("OCx64").Length > 0 And Now < bis
            Threading.Thread.Sleep(200)
        Loop
        zuruecksetzen(s = "/resetall")
        DeleteSetting(App, "Temporary", "Quit_all")
        Try
            Shell(IO.Path.Combine(Ordner, "OCx64.exe"), AppWinStyle.NormalFocus)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every value under Settings; the trial count and the versions blocked by the vendor
    ''' stay. With lizenz the licence state becomes unregistered; a registration is never made here.
    ''' </summary>
    Public Sub zuruecksetzen(ByVal lizenz As Boolean)
        Dim werte(,) As String = GetAllSettings(App, "Settings")
        If werte IsNot Nothing Then
            For i As Integer = 0 To werte.GetUpperBound(0)
                Dim k As String = werte(i, 0)
                If k = "Day" Or k = "Performance_Index" Or k = "No_Buy_Window_Today" Or k.StartsWith("Block_v") Or k.StartsWith("Urgent_v") Then Continue For
                DeleteSetting(App, "Settings", k)
            Next
        End If
        If lizenz Then
            SaveSetting(App, "Boot", "$$$", Unregistriert)
            If GetSetting(App, "Boot", "fingerprint", "") <> "" Then DeleteSetting(App, "Boot", "fingerprint")
            ' Started from a removable drive, OCx64 reads the licence state from the first line of OCx64.inf.
            Dim inf As String = IO.Path.Combine(Ordner, "OCx64.inf")
            If IO.File.Exists(inf) Then
                Dim zeilen() As String = IO.File.ReadAllLines(inf)
                zeilen(0) = Unregistriert
                IO.File.WriteAllLines(inf, zeilen)
            End If
        End If
    End Sub
End Module
