''' <summary>
''' Sets oMwos to 1 on load and 0 on close, marking whether this form is open.
''' </summary>
Public Class frmオンラインサポート

    Private Sub frmオンラインサポート_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        oMwos = 0
    End Sub

    Private Sub frmオンラインサポート_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oMwos = 1
    End Sub

End Class
