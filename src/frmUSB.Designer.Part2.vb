Partial Class frmUSB
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart2()
    End Sub

    Private Sub InitializeComponentPart3()
    End Sub

    Private Sub InitializeComponentPart5()
    End Sub
End Class
