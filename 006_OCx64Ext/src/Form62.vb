''' <summary>PC information of /pc: system, processors, memory, drives and screens.</summary>
Public Class Form62

    Private Sub Form62_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' en is computed once and picks the English or German label for every line below.
        Dim en As Boolean = (Form1.lang.Text = "1")
        If en Then Me.Text = "PC information"
        Dim t As New System.Text.StringBuilder
        t.AppendLine(If(en, "Computer name: ", "Computername: ") & Environment.MachineName)
        t.AppendLine(If(en, "User: ", "Benutzer: ") & Environment.UserName)
        t.AppendLine(If(en, "Operating system: ", "Betriebssystem: ") & My.Computer.Info.OSFullName & " (" & Environment.OSVersion.VersionString & ")")
        t.AppendLine(If(en, "Processors: ", "Prozessoren: ") & Environment.ProcessorCount)
        ' Dividing by 1048576 (1024 × 1024) gives MB: 8589934592 bytes show as "8,192 MB", grouped
        ' as the current culture does.
        t.AppendLine(If(en, "Memory: ", "Arbeitsspeicher: ") & Format(My.Computer.Info.TotalPhysicalMemory / 1048576, "#,##0") & " MB, " & If(en, "free: ", "frei: ") & Format(My.Computer.Info.AvailablePhysicalMemory / 1048576, "#,##0") & " MB")
        t.AppendLine(".NET: " & Environment.Version.ToString)
        For Each s As Screen In Screen.AllScreens
            t.AppendLine(If(en, "Screen: ", "Bildschirm: ") & s.Bounds.Width & "x" & s.Bounds.Height)
        Next
        t.AppendLine()
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
            ' Drives that are not ready are skipped, since their sizes cannot be read; 1073741824
            ' is 1024³, so sizes are in GB with one decimal.
            If d.IsReady Then t.AppendLine(If(en, "Drive ", "Laufwerk ") & d.Name & ": " & Format(d.TotalSize / 1073741824, "#,##0.0") & " GB, " & If(en, "free: ", "frei: ") & Format(d.AvailableFreeSpace / 1073741824, "#,##0.0") & " GB")
        Next
        RichTextBox1.Text = t.ToString
    End Sub

End Class
