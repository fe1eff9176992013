' Restores the main form's layout and shuts the application down. layout1Correction reruns
' resizing in mode 2, restacks the header and navigation controls, hides the menu strip unless a
' saved setting keeps it, and places both window panels relative to Nav. Ende clears temporary
' files in the working folder held by Form2, saves the window state, may open a purchase page at
' most once a day, and then exits. Each method uses On Error Resume Next, so a failing step is
' skipped and the rest still run.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub layout1Correction()
        On Error Resume Next
        resizing(2)
        MenuStrip1.Visible = True
        ' Each SendToBack puts its control below all others, so the order of these calls sets the
        ' final stacking: Mover_T ends up lowest.
        Line1.SendToBack()
        Nav.SendToBack()
        showMenuBar.SendToBack()
        MenuStrip1.SendToBack()
        Header.SendToBack()
        Mover_T.SendToBack()
        ' The stored value is a string compared with 1. The default "0" makes the menu strip
        ' hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", CStr(0)) = 1 Then
        Else
            MenuStrip1.Visible = False
        End If
        Line10.Visible = True
        ' For example, with Nav width 200 and windowPanel width 50, Fix(56.0) gives 56, so Left is
        ' 144 and the panel's right edge is 194.
        windowPanel.Left = Nav.Width - Fix(windowPanel.Width * 1.12)
        windowPanel0.Left = windowPanel.Left
    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        resizing(1)
    End Sub

    ' Under Mono, Application.Exit raises FormClosing again, which calls Ende again: it runs once.
    Dim endeRunning As Integer = 0
    Public Sub Ende()
        On Error Resume Next
        If endeRunning = 1 Then Exit Sub
        endeRunning = 1
        ' The path is built by plain concatenation, so WorkDir must end with a separator. A
        ' missing file raises an error that is skipped.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~apps.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~webcam.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~runcmd.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~rundir.tmp")
        ' The attribute mask makes Dir also return hidden, read-only and system files.
        Dim f = Dir(Form2.WorkDir.Text + "~md5_verify_*.tmp", FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
        Do Until f = ""
            ' Files dated today or yesterday are kept. Older ones have their attributes cleared
            ' first, so a read-only flag cannot block the delete.
            If FileDateTime(Form2.WorkDir.Text + f).ToShortDateString = Today.ToShortDateString Or FileDateTime(Form2.WorkDir.Text + f).ToShortDateString = Today.AddDays(-1).ToShortDateString Then
            Else
                File.SetAttributes(Form2.WorkDir.Text + f, CType(0, FileAttributes))
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + f)
            End If
            f = Dir()
        Loop
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text + "~indexedsearch.tmp") = True Then
            ' The search index survives only when its saved date equals today's DateString.
            If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date") = DateString Then
            Else
                DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~indexedsearch.tmp")
            End If
        End If
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0)
            ' Bounds are saved only for a normal window, so full-screen or maximized sizes never
            ' overwrite them.
            If isMaximized = 1 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
            End If
        End If
        If isRestarting = 0 Then
            ' The notice runs at most once per date and never during a restart.
            If GetSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice") = DateString Then
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", DateString)
                If DateiinhaltToolStripMenuItem.Enabled = False Or openBuyPage = 1 Then
                    If Form2.lang.Text = "1" Then
                        Shell("explorer ""https://www.vendor-site.example/operationcenter/x64/buy.php""", AppWinStyle.NormalFocus)
                    Else
                        Shell("explorer ""https://www.vendor-site.example/operationcenter/x64/kaufen.php""", AppWinStyle.NormalFocus)
                    End If
                End If
            End If

        End If
        Application.Exit()
    End Sub
End Class
