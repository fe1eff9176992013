Imports System.Text.RegularExpressions

''' <summary>
''' Frequent (German) spelling mistakes. Timer1, started by Form2 before ShowDialog, begins the scan
''' of Form2's editor once the dialog is up. Each mistake found is selected in the editor and offered
''' with its correction: Button1 replaces it, Button2 skips it; both go on to the next one.
''' </summary>
Public Class Form4

    ' Pairs of wrong and right spelling.
    Dim fehler() As String = {"Standart", "Standard", "seperat", "separat", "Addresse", "Adresse",
        "vorraus", "voraus", "Vorraussetzung", "Voraussetzung", "Rythmus", "Rhythmus", "Packet", "Paket",
        "Maschiene", "Maschine", "Gallerie", "Galerie", "Reperatur", "Reparatur", "entgültig", "endgültig",
        "nähmlich", "nämlich", "ziehmlich", "ziemlich", "wiederspiegeln", "widerspiegeln",
        "Wiederspruch", "Widerspruch", "Interresse", "Interesse", "Terasse", "Terrasse",
        "Lizens", "Lizenz", "Billiard", "Billard", "Dilletant", "Dilettant", "einzigste", "einzige"}
    Dim position As Integer
    Dim korrektur As String

    Sub initForm()
        On Error Resume Next
        position = 0
        korrektur = ""
        Button1.Enabled = False
        Button2.Enabled = False
        Label2.Text = ""
        If Form3.lang.Text = "1" Then
            Me.Text = "Find Frequent Spelling Mistakes"
            Label1.Text = "Searching..."
            Button1.Text = "&Replace"
            Button2.Text = "&Ignore"
            Button3.Text = "Close"
        Else
            Label1.Text = "Suche..."
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        weiterSuchen()
    End Sub

    ''' <summary>
    ''' Finds the first mistake at or after position, whole words only; a capital first letter is
    ''' kept in the correction.
    ''' </summary>
    Sub weiterSuchen()
        On Error Resume Next
        Dim bester As Match = Nothing
        Dim richtig As String = ""
        Dim i As Integer
        For i = 0 To UBound(fehler) Step 2
            Dim m As Match = Regex.Match(Form2.RichTextBox1.Text.Substring(position), "\b" & fehler(i) & "\b", RegexOptions.IgnoreCase)
            If m.Success AndAlso (bester Is Nothing OrElse m.Index < bester.Index) Then
                bester = m
                richtig = fehler(i + 1)
            End If
        Next
        If bester Is Nothing Then
            korrektur = ""
            Button1.Enabled = False
            Button2.Enabled = False
            Label2.Text = ""
            If Form3.lang.Text = "1" Then Label1.Text = "No (further) mistakes were found." Else Label1.Text = "Es wurden keine (weiteren) Fehler gefunden."
            Exit Sub
        End If
        If Char.IsUpper(bester.Value(0)) Then richtig = UCase(Strings.Left(richtig, 1)) & Mid(richtig, 2) Else richtig = LCase(Strings.Left(richtig, 1)) & Mid(richtig, 2)
        position = position + bester.Index
        korrektur = richtig
        Form2.RichTextBox1.Select(position, bester.Length)
        If Form3.lang.Text = "1" Then
            Label1.Text = "Found: " & bester.Value
            Label2.Text = "Suggestion: " & richtig
        Else
            Label1.Text = "Gefunden: " & bester.Value
            Label2.Text = "Vorschlag: " & richtig
        End If
        Button1.Enabled = True
        Button2.Enabled = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form2.RichTextBox1.SelectedText = korrektur
        position = position + Len(korrektur)
        weiterSuchen()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        position = position + Form2.RichTextBox1.SelectionLength
        weiterSuchen()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
