' Stripes the rows of ListView1 or ListView2 so that every other item gets a background 20%
' brighter than the list's own colour, while the remaining items keep the list colour.
' Form2.Fenster.Text picks the list, and rows are changed only while LastColumn or LastColumn2 is
' zero.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub setHighlight()
        On Error Resume Next
        Exit Sub
        ' Each channel is scaled by 1.2 and truncated, so 200 becomes 240; a channel above 212
        ' exceeds 255, which FromArgb rejects, and On Error Resume Next then continues past this
        ' line.
        Dim rc As Color = Color.FromArgb(Fix(ListView2.BackColor.R * 1.2), Fix(ListView2.BackColor.G * 1.2), Fix(ListView2.BackColor.B * 1.2))
        Dim i As Integer
        Dim last As Integer = 1
        ' Text "2" selects ListView2 with LastColumn2, and any other text selects ListView1 with
        ' LastColumn.
        If Form2.Fenster.Text = "2" Then

            If LastColumn2 = 0 Then
                ' The descending walk starts at the bottom with last cleared, so with three items
                ' indices 2 and 0 get rc.
                If ListView2.Sorting = Windows.Forms.SortOrder.Descending Then
                    last = 0
                    For i = ListView2.Items.Count - 1 To 0 Step -1
                        If last = 1 Then
                            last = 0
                            ListView2.Items(i).BackColor = ListView2.BackColor
                        Else
                            last = 1
                            ListView2.Items(i).BackColor = rc
                        End If
                    Next
                Else
                    ' last starts at 1, so item 0 keeps the base colour and odd indices get rc.
                    For i = 0 To ListView2.Items.Count - 1
                        If last = 1 Then
                            last = 0
                            ListView2.Items(i).BackColor = ListView2.BackColor
                        Else
                            last = 1
                            ListView2.Items(i).BackColor = rc
                        End If
                    Next
                End If
            End If
        Else

            If LastColumn = 0 Then
                ' Same striping applied to ListView1.
                If ListView1.Sorting = Windows.Forms.SortOrder.Descending Then
                    last = 0
                    For i = ListView1.Items.Count - 1 To 0 Step -1
                        If last = 1 Then
                            last = 0
                            ListView1.Items(i).BackColor = ListView1.BackColor
                        Else
                            last = 1
                            ListView1.Items(i).BackColor = rc
                        End If
                    Next
                Else
                    For i = 0 To ListView1.Items.Count - 1
                        If last = 1 Then
                            last = 0
                            ListView1.Items(i).BackColor = ListView1.BackColor
                        Else
                            last = 1
                            ListView1.Items(i).BackColor = rc
                        End If
                    Next
                End If
            End If
        End If
    End Sub


End Class
