''' <summary>
''' Marks itself open in OpenMakerVeR and shows the product name and version read from JB2008Z.exe
''' in the program folder, with DtF2(1) as the user.
''' </summary>
Public Class frmバージョン情報

    Private Sub frmバージョン情報_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        OpenMakerVeR = 0
    End Sub

    Private Sub frmバージョン情報_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpenMakerVeR = 1
        FileLoc1 = My.Application.Info.DirectoryPath + "\JB2008Z.exe"
        ' GetVersionInfo throws FileNotFoundException if that file is missing.
        Dim product_ver As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(FileLoc1)
        Label1.Text = product_ver.ProductName + vbCrLf + "バージョン：" + product_ver.ProductVersion + vbCrLf + "利用者：" + DtF2(1)
    End Sub

End Class
