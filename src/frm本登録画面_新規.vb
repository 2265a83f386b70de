''' <summary>
''' Registers the program by checking a five-digit JB1 key against a six-character JBZ key and, on a
''' match, rewriting the F2 column of the info table in a password-protected Jet database. Loading
''' reads twelve F1/F2 rows into the shared DtF1/DtF2 arrays and shows the first row's F2 value.
''' Registering rereads eight rows, fills entries 9 to 13, then writes all thirteen back in row
''' order. Fields such as Data, i, rs and cNn1 are shared, so CheckStrN reads whatever Data was last
''' set to.
''' </summary>
Public Class frm本登録画面_新規

    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub frm本登録画面_新規_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        oMeTry = 0
    End Sub

    Private Sub frm本登録画面_新規_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' oMeTry is 1 while this form is open and is reset to 0 when it closes.
        oMeTry = 1

        Data = "select * From info Where ID > 0"

        v = PassW3


        FileLoc1 = strJB1Path & "\help\support\JB1info.mdb"

        With cNn1
            ' The provider is set before the Jet-specific properties below, because ADO only
            ' exposes provider properties such as the database password once Provider is assigned.
            .Provider = "Microsoft.Jet.OLEDB.4.0"
            v = FileLoc1 : .Properties("Data Source").Value = v
            v = PassW3 : .Properties("Jet OLEDB:Database Password").Value = v
            .Open()
        End With


        rs = cNn1.Execute(Data)

        ' Expects at least twelve rows; each pass copies one row, then MoveNext advances to the
        ' next.
        For i = 1 To 12
            DtF1(i) = rs.Fields("F1").Value
            DtF2(i) = rs.Fields("F2").Value
            rs.MoveNext()
        Next i
        rs.Close()
        cNn1.Close()

        NameText.Text = DtF2(1)

        CheckJxInfo()
    End Sub
    ''' <summary>
    ''' Counts the digit characters in Data and sets ValueStrN True only when there are exactly
    ''' five; callers pass five characters, so True means every character is a digit.
    ''' </summary>
    Private Sub CheckStrN()
        J = 0
        Dim Mojisu As Long
        Mojisu = Len(Data)
        For i = 1 To Mojisu
            b = Mid(Data, i, 1)
            Select Case b
                Case "0"
                    J = J + 1
                Case "1"
                    J = J + 1
                Case "2"
                    J = J + 1
                Case "3"
                    J = J + 1
                Case "4"
                    J = J + 1
                Case "5"
                    J = J + 1
                Case "6"
                    J = J + 1
                Case "7"
                    J = J + 1
                Case "8"
                    J = J + 1
                Case "9"
                    J = J + 1

            End Select
        Next i

        If J = 5 Then
            ValueStrN = True
        Else
            ValueStrN = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dt = JB1Text.Text
        Dt1 = JBZText.Text

        If Len(Dt) = 5 Then
            Data = Dt
            CheckStrN()
            If ValueStrN = False Then
                MsgBox("JB1のキーが正しくありません。", MsgBoxStyle.Exclamation, jcbr)
                Exit Sub
            End If
        Else
            MsgBox("JB1のキーが正しくありません。", MsgBoxStyle.Exclamation, jcbr)
            Exit Sub
        End If

        ' Only the first five JBZ characters are checked as digits here; the sixth is checked only
        ' through the comparison with Km.
        If Len(Dt1) = 6 Then
            Data = Strings.Left(Dt1, 5)

            CheckStrN()
            If ValueStrN = False Then
                MsgBox("JBZのキーが正しくありません。", MsgBoxStyle.Exclamation, jcbr)
                Exit Sub
            End If
        Else
            MsgBox("JBZのキーが正しくありません。", MsgBoxStyle.Exclamation, jcbr)
            Exit Sub
        End If

        Dim Dt3 As String
        Dim Dt4 As String
        Dt3 = Strings.Left(Dt1, 5)
        Dt4 = Strings.Right(Dt, 1)
        Dim N1 As String = ""
        ' Maps the last JB1 digit to a letter; "3" maps to "E", so "D" never appears.
        Select Case Dt4
            Case "0"
                N1 = "A"
            Case "1"
                N1 = "B"
            Case "2"
                N1 = "C"

            Case "3"
                N1 = "E"
            Case "4"
                N1 = "F"

            Case "5"
                N1 = "G"
            Case "6"
                N1 = "H"

            Case "7"
                N1 = "I"
            Case "8"
                N1 = "J"
            Case "9"
                N1 = "K"

        End Select

        Dim Km As String
        ' Example: JB1 "12345" ends in "5", giving "G", and 12345 + 2976 = 15321, so Km is
        ' "15321G".
        Km = LTrim((CInt(Dt) + 2976).ToString) & N1



        ' For JB1 values above 97023 the sum has six digits, so Km has seven characters and can
        ' never equal the six-character JBZ input.
        If JBZText.Text <> Km Then
            MsgBox("正しいキーを入力してください。", MsgBoxStyle.Exclamation, jcbr)
            Exit Sub
        End If

        Data = "select * From info Where ID > 0"

        v = PassW3

        FileLoc1 = strJB1Path & "\help\support\JB1info.mdb"

        With cNn1
            .Provider = "Microsoft.Jet.OLEDB.4.0"
            v = FileLoc1 : .Properties("Data Source").Value = v
            v = PassW3 : .Properties("Jet OLEDB:Database Password").Value = v
            .Open()
        End With

        rs = cNn1.Execute(Data)

        ' Only rows 1 to 8 are reread because entries 9 to 13 are overwritten just below.
        For i = 1 To 8
            DtF1(i) = rs.Fields("F1").Value
            DtF2(i) = rs.Fields("F2").Value
            rs.MoveNext()
        Next i

        rs.Close()
        cNn1.Close()


        DtF2(10) = "本登録"
        ' DateString gives the current system date as text.
        DtF2(9) = DateString
        DtF2(11) = JB1Text.Text
        DtF2(12) = JBZText.Text
        DtF2(13) = My.Application.Info.DirectoryPath

        OpenJxInfo()

        ' Writes DtF2(1) to DtF2(13) into F2 of successive rows of rs after OpenJxInfo, calling
        ' Update after each row.
        For i = 1 To 13
            Dt = DtF2(i)
            With rs
                .Fields("F2").Value = Dt
                .Update()
            End With
            rs.MoveNext()
        Next i
        rs.Close()
        cNn1.Close()
        MsgBox("本登録終了しました。" & vbNewLine & "旧約続編を再起動してください。", MsgBoxStyle.Information, jcbr)
        End
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' When oMexT is 1, the previous help window is closed before a new one opens as a child of
        ' the MDI parent.
        If oMexT = 1 Then
            winExT.Close()
        End If
        winExT = New frm本登録の方法
        winExT.MdiParent = StartMDI続編
        winExT.Show()
    End Sub
End Class
