''' <summary>
''' Sets OpenMakerWeB to 1 on load and 0 on close, marking whether this form is open.
''' </summary>
Public Class frm最新情報

    Private Sub frm最新情報_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        OpenMakerWeB = 0
    End Sub

    Private Sub frm最新情報_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpenMakerWeB = 1
    End Sub

End Class
