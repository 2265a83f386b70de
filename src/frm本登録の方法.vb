''' <summary>
''' Flags itself open in oMexT, and its button opens a frm無償バージョンアップ window inside StartMDI続編.
''' </summary>
Public Class frm本登録の方法

    Private Sub frm本登録の方法_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        oMexT = 0
    End Sub

    Private Sub frm本登録の方法_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oMexT = 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each click makes a new window, even if one is already open.
        Dim winUp As New frm無償バージョンアップ
        winUp.MdiParent = StartMDI続編
        winUp.Show()
    End Sub

End Class
