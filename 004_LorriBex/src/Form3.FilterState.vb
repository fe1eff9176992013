' Sets form-level flags, re-running EinlesenLokal after filter changes, and ends the program when
' secPath differs from Form4's location text.
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub secPathCheck()
        On Error Resume Next
        Dim abbruch As Integer

        abbruch = 0
        ' An exact match returns early; any mismatch reaches End, which terminates the process.
        If secPath = Form4.Location.Text Then
        Else
            abbruch = 1
        End If
        If abbruch = 0 Then Exit Sub
        End
        Application.Exit()


    End Sub

    Public Sub setFilterAktiv()

        On Error Resume Next

        ' The flag is set before EinlesenLokal runs so that the call sees the new value.
        filterAktiv = 1
        EinlesenLokal()

    End Sub

    Public Sub setFilterInaktiv()

        On Error Resume Next

        filterAktiv = 0
        EinlesenLokal()

    End Sub
    Public Sub setStartGoOn()
        startGoOn = 1
    End Sub
End Class
