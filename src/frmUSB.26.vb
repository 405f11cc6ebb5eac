Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    Private Sub MBhandling()
    End Sub
    Public Sub MBoutcome()
    End Sub
    Private Sub LerpmDefine()
    End Sub
    Public Sub LEDoutcome()
    End Sub
    Private Sub CVShandling()
    End Sub
    Public Sub CVSoutcome()
    End Sub
    Private Sub BIDhandling()
    End Sub
    Public Sub BIDoutcome()
    End Sub
    Public Sub FUThelpdone()
    End Sub
    Private Sub CheckNazaAclear()
    End Sub

    Private Sub frmUSB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        mciSendString("close " & musicAlias, 0, 0, 0)
        mciSendString("close " & musicAlias2, 0, 0, 0)
        Startup.Close()
    End Sub
End Class
