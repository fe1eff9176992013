''' <summary>
''' Computes the total byte size of each selected folder in one of Form1's two list views and writes
''' it into that item's second column, with a button and close handling for cancelling. A one-shot
''' timer tick does the work, and calcFolderSizes walks subfolders recursively while pumping
''' messages so Button1 stays clickable. The window title carries the shared state: no trailing
''' space means running, one trailing space means cancel requested, and two trailing spaces mean
''' finished, so the form may close. initForm puts the title into the running state before the scan
''' starts.
''' </summary>
Public Class Form11
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is disabled first so the tick runs only once, since the DoEvents call inside
        ' calcFolderSizes could otherwise let it fire again during a scan.
        Timer1.Enabled = False

        Dim cancelled As Integer = 0
        Dim y As Integer
        Dim sum As Long
        Dim x As Integer
        Dim sum2 As Long
        ' Form2.Fenster chooses the pane: "2" reads ListView2 with Location_b as the base path,
        ' and any other value reads ListView1 with Location.
        If Form2.Fenster.Text = "2" Then
            For x = 0 To Form1.ListView2.SelectedItems.Count - 1

                If Form1.ListView2.SelectedItems(x).Text = ".." Then Continue For

                ' The item text is appended directly to the base path, so the base must already
                ' end in a separator. Files and the ".." entry are skipped.
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems(x).Text) Then
                    If Form2.lang.Text = "1" Then
                        Label1.Text = "Calculate size of " & Form2.Location_b.Text & Form1.ListView2.SelectedItems(x).Text & "\..."
                    Else
                        Label1.Text = "Berechne Größe von " & Form2.Location_b.Text & Form1.ListView2.SelectedItems(x).Text & "\..."
                    End If
                    sum = calcFolderSizes(Form2.Location_b.Text & Form1.ListView2.SelectedItems(x).Text & "\")
                    ' This check comes after the scan because a cancel makes calcFolderSizes
                    ' return a partial total, and that partial value must not be written.
                    If Me.Text = "Ordnergrößen berechnen " Or Me.Text = "Calculate Folder Sizes " Then
                        cancelled = 1 : Exit For
                    Else
                        ' The size is formatted with grouping, for example 1234567 becomes
                        ' "1,234,567" under a culture that uses comma separators.
                        Form1.ListView2.SelectedItems(x).SubItems(1).Text = sum.ToString("n0")
                    End If
                End If
            Next
        Else
            For y = 0 To Form1.ListView1.SelectedItems.Count - 1

                If Form1.ListView1.SelectedItems(y).Text = ".." Then Continue For

                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems(y).Text) Then
                    If Form2.lang.Text = "1" Then
                        Label1.Text = "Calculate size of " & Form2.Location.Text & Form1.ListView1.SelectedItems(y).Text & "\..."
                    Else
                        Label1.Text = "Berechne Größe von " & Form2.Location.Text & Form1.ListView1.SelectedItems(y).Text & "\..."
                    End If

                    sum2 = calcFolderSizes(Form2.Location.Text & Form1.ListView1.SelectedItems(y).Text & "\")

                    ' Any trailing space means the cancel title from Button1_Click, because the
                    ' finished two-space title is only set after this loop.
                    If Strings.Right(Me.Text, 1) = " " Then
                        cancelled = 1 : Exit For
                    Else
                        Form1.ListView1.SelectedItems(y).SubItems(1).Text = sum2.ToString("n0")
                    End If

                End If
            Next
        End If

10:     If cancelled = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Information, Me.Text)
            End If
            Form1.setFolderSizesCancel()
        End If

        If Form2.lang.Text = "1" Then
            ' Two trailing spaces mark completion, which is the only title Form11_FormClosing lets
            ' through, so the Close below succeeds.
            Me.Text = "Calculate Folder Sizes  "
        Else
            Me.Text = "Ordnergrößen berechnen  "
        End If

        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        Me.Text = "Ordnergrößen berechnen"
        Label1.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Calculate Folder Sizes"
            Button1.Text = "Cancel"
        End If
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' The function sums the Length of all files under p recursively. It is declared without a
    ''' type, so it returns Object, and the early exit on cancel yields Nothing, which converts to
    ''' zero when added.
    ''' </summary>
    Function calcFolderSizes(ByVal p As String)

        On Error Resume Next

        If Form2.lang.Text = "1" Then
            If Me.Text = "Calculate Folder Sizes " Then Exit Function
        Else
            If Me.Text = "Ordnergrößen berechnen " Then Exit Function
        End If
        ' Pumps pending messages so that a Button1 click or a close request can change the title
        ' between folders.
        My.Application.DoEvents()
        Dim folderSize As Long
        Dim di As New IO.DirectoryInfo(p)
        Dim fi As IO.FileInfo
        For Each fi In di.GetFiles
            folderSize += fi.Length
        Next
        Dim dirs As IO.DirectoryInfo
        For Each dirs In di.GetDirectories
            folderSize += calcFolderSizes(dirs.FullName)
        Next
        Return folderSize
10:
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Disabled so that a later click or close attempt does not request the cancel again.
        Button1.Enabled = False
        If Form2.lang.Text = "1" Then
            Me.Text = "Calculate Folder Sizes "
        Else
            Me.Text = "Ordnergrößen berechnen "
        End If
    End Sub

    Private Sub Form11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing is allowed only after the tick sets the two-space finished title. Otherwise the
        ' close is held off and turned into a cancel request, and the tick closes the form once it
        ' unwinds.
        If Me.Text = "Ordnergrößen berechnen  " Or Me.Text = "Calculate Folder Sizes  " Then Exit Sub
        e.Cancel = True
        If Button1.Enabled Then
            Button1_Click(Me, e)
        End If
    End Sub

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
