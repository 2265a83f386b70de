''' <summary>
''' Starts trial use: writes "1" to F2 of the tenth info row, saves it, closes the database, then
''' ends the program so that it is restarted.
''' </summary>
Public Class frm初期エントリー

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'JBZinfo/info/ID10 試用起動の回数
        OpenJxInfo()
        For i = 1 To 9
            rs.MoveNext()
        Next i
        With rs
            .Fields("F2").Value = "1"
            .Update()
        End With
        rs.Close() : cNn1.Close()
        MsgBox("試用を開始します。" & vbNewLine & "旧約続編を再起動してください。", MsgBoxStyle.Information, jcbr)
        End
    End Sub

End Class
