' Searches verse text in an Access database through ADO and lets the user view, highlight and copy
' the hits. Button1_Click runs a single, exact-match, AND or OR query, chosen by the radio
' buttons. It stores each verse in ResultList as a Tb-joined "ID, book, chapter, verse, text"
' string, and puts a matching "book chapter:verse" label at the same index in CheckedListBox1.
' Selecting a label re-parses that string, shows the verse and colours the search terms;
' Button10_Click copies checked verses as coloured RTF, and the menu handler opens the selected
' chapter in a new window. State such as Dt, b, n, i, J, L and the character-class flags is shared
' rather than passed, so the helpers communicate through these variables and each handler
' overwrites them.
Imports ADODB

Public Class frmZ語句検索

    ''' <summary>
    ''' Sets kanji for the single character in b. It is False for an empty string and for the five
    ''' punctuation marks tested first; otherwise it is True only when the hex text of the
    ''' character's Asc code sorts between the hex texts of the codes one past ヴ and one past 瑤.
    ''' Button2_Click sets b just before each call and reads kanji right after.
    ''' </summary>
    Private Sub Kanji_Checker()
        If b = "" Then
            kanji = False
        Else
            If b = "─" Then
                kanji = False
            Else
                If b = "。" Then
                    kanji = False
                Else
                    If b = "、" Then
                        kanji = False
                    Else
                        If b = "「" Then
                            kanji = False
                        Else
                            If b = "」" Then
                                kanji = False
                            Else
                                Dim HcCode As String
                                Dim HtCode As String
                                ' strHex is ordered against the two bounds as strings, character
                                ' by character, which matches numeric order only when the hex
                                ' strings being compared have the same length.
                                Dim strHex As String = Hex(Asc(b))
                                HcCode = Hex(Asc("瑤") + 1)
                                HtCode = Hex(Asc("ヴ") + 1)
                                If strHex < HcCode Then
                                    If strHex > HtCode Then
                                        kanji = True
                                    Else
                                        kanji = False
                                    End If
                                Else
                                    kanji = False
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens BibleDb.mdb in the db folder beside the executable with the Jet 4.0 OLE DB provider.
    ''' It then opens bk as a table (option 2 is adCmdTable) with a dynamic, optimistic-lock cursor,
    ''' appends one row whose text field is strKANJI, and closes the recordset and then the
    ''' connection. bk and strKANJI must already hold the table name and the value.
    ''' </summary>
    Private Sub DbInput()
        Dim CONT1 As New Connection

        Dim REC1 As New Recordset

        'ConnectionオブジェクトにMDBのプロバイダ名とファイルのパス
        CONT1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + My.Application.Info.DirectoryPath + "\db\BibleDb.mdb"
        '(dbと演算子の間は半角スペース、\で始めること)
        'コネクション接続開始
        CONT1.Open()

        REC1.CursorType = CursorTypeEnum.adOpenDynamic
        REC1.LockType = LockTypeEnum.adLockOptimistic
        REC1.Open(bk, CONT1, , , 2)

        '登録開始（戻す方法は見つからず）
        REC1.AddNew()
        'データの設定
        REC1.Fields("text").Value = strKANJI
        ' Update commits the row started by AddNew before the recordset is closed.
        REC1.Update()

        REC1.Close()
        CONT1.Close()
    End Sub
    ''' <summary>
    ''' Collects every run of consecutive characters that Kanji_Checker accepts, up to five at a
    ''' time, from each Skdz row whose Vs is not 0. The runs go into ListBox1 in reading order and
    ''' are then copied to ListBox2, skipping any entry equal to the one just before it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'DB作成開始　＝＝＝＝＝＝＝＝＝
        Cursor.Current = Cursors.WaitCursor
        ' kj(1) to kj(5) hold one run; index 0 is unused.
        Dim kj(5) As String
        FileName1 = "AppBibleDb.mdb"
        Data = "Select * From Skdz Where ID > 0"
        ' FileName1 and Data are set before UseDb() is called, and rs1 is then opened with f.
        ' rs1.RecordCount is the loop bound, so if it reports -1 the loop body never runs.
        UseDb()
        rs1.Open(f)
        n = rs1.RecordCount

        ListBox1.Items.Clear()
        For i = 1 To n
            Dt = rs1.Fields("text").Value.ToString
            If rs1.Fields("Vs").Value <> 0 Then
                ' J is advanced inside the loop as each further character is accepted, so after a
                ' run the For's Next resumes one past the last character tested. Example: if the
                ' characters at 3 and 4 pass and 5 fails, kj holds those two, J ends at 5 and
                ' scanning continues at 6. A run longer than five is split, with the sixth
                ' character starting a new run. Mid past the end of Dt returns "", which
                ' Kanji_Checker rejects.
                For J = 1 To Len(Dt)
                    kj(1) = ""
                    kj(2) = ""
                    kj(3) = ""
                    kj(4) = ""
                    kj(5) = ""
                    b = Mid(Dt, J, 1)
                    Kanji_Checker()
                    '変数Kanjiで漢字判定
                    If kanji = True Then
                        kj(1) = b
                        J = J + 1
                        b = Mid(Dt, J, 1)
                        Kanji_Checker()
                        If kanji = True Then
                            kj(2) = b
                            J = J + 1
                            b = Mid(Dt, J, 1)
                            Kanji_Checker()
                            If kanji = True Then
                                kj(3) = b
                                J = J + 1
                                b = Mid(Dt, J, 1)
                                Kanji_Checker()
                                If kanji = True Then
                                    kj(4) = b
                                    J = J + 1
                                    b = Mid(Dt, J, 1)
                                    Kanji_Checker()
                                    If kanji = True Then kj(5) = b
                                End If
                            End If
                        End If
                    End If
                    ' An empty concatenation means the character at J itself was rejected, so
                    ' nothing is added.
                    If kj(1) & kj(2) & kj(3) & kj(4) & kj(5) <> "" Then ListBox1.Items.Add(kj(1) & kj(2) & kj(3) & kj(4) & kj(5))
                Next
            End If
            rs1.MoveNext()
        Next

        rs1.Close()
        ' Dt0 carries the previous item between iterations, so ListBox2 loses only duplicates that
        ' sit next to each other in ListBox1.
        n = ListBox1.Items.Count
        ListBox2.Items.Clear()
        For i = 1 To n
            Dt = CStr(ListBox1.Items(i - 1))
            If Dt0 <> Dt Then
                ListBox2.Items.Add(Dt)
                Dt0 = Dt
            End If
        Next
    End Sub
    ''' <summary>
    ''' Validates TextBox1, then runs exactly one of three searches, chosen by testing KenOne,
    ''' KenAnd and kenOr in that order. It fills ResultList with Tb-joined "ID BkN Cp Vs text"
    ''' strings and CheckedListBox1 with "book Cp:Vs" labels in the same order. Rows whose Vs is 0
    ''' are skipped in every mode, and every exit goes through ReturnX.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both lists are cleared together because later handlers fetch the ResultList entry by the
        ' CheckedListBox1 index, so the two must stay in step.
        CheckedListBox1.Items.Clear()
        ResultList.Items.Clear()
        Dt = LTrim(RTrim(TextBox1.Text))
        If Dt = "" Then
            MsgBox("検索する文字列を入力してください。", MsgBoxStyle.Exclamation, jcbr)
            GoTo ReturnX
        End If
        ' A single hiragana or katakana character is refused; b_Checker reads b and sets vHiraKana
        ' and vKataKana.
        If Len(Dt) = 1 Then
            b = Dt
            b_Checker() '文字列がカタカナか判定
            If vHiraKana = True Or vKataKana = True Then
                MsgBox("ひらかな/カタカナの一文字の検索はできません。", MsgBoxStyle.Critical, jcbr)
                GoTo ReturnX
            End If
        End If

        If KenOne = True Then
            Cursor.Current = Cursors.WaitCursor
            Dim strID As String
            Dim BkN As String
            Dim Cp As String
            Dim Vs As String
            Dim TextX As String
            ' With CheckKan checked, the exact-match path at kanzen runs instead of the substring
            ' path.
            If CheckKan.Checked = True Then GoTo kanzen

            Dt = TextBox1.Text
            FileName1 = "AppBibleDb.mdb"
            ' Single quotes are doubled so the term stays inside the LIKE literal, and % on both
            ' sides matches the term anywhere in text.
            Data = "Select * From Skdz Where text LIKE '%" + Replace(Dt, "'", "''") + "%'"
            UseDb()
            rs1.Open(f)
            n = rs1.RecordCount

            For i = 1 To n
                strID = rs1.Fields("ID").Value.ToString
                BkN = rs1.Fields("strBkN").Value.ToString
                Cp = rs1.Fields("Cp").Value.ToString
                Vs = rs1.Fields("Vs").Value.ToString
                TextX = rs1.Fields("text").Value.ToString
                If CInt(Vs) <> 0 Then
                    'BibleX 専用　Sagasu メニュー 漢字検索
                    If InStr(TextX, Dt, CompareMethod.Binary) <> 0 Then
                        ResultList.Items.Add(strID & Tb & BkN & Tb & Cp & Tb & Vs & Tb & TextX)
                    End If
                End If
                rs1.MoveNext()
            Next


            rs1.Close()

            n = ResultList.Items.Count
            If n = 0 Then
                MsgBox("文字列 " + Chr(34) + TextBox1.Text + Chr(34) + "はありません。", MsgBoxStyle.Information, jcbr)
                GoTo ReturnX
            End If
            ' Label6 holds the quoted term, a space and the count followed by 節. Button10_Click
            ' copies it into the clipboard header.
            Label6.Text = Chr(34) + TextBox1.Text + Chr(34) + Space(1) & n & "節"
            RichTextBox1.Text = ""
            RichTextBox1.Font = JpnFont
            For J = 1 To n
                Dt = CStr(ResultList.Items(J - 1))
                ' With a one-character Tb, the entry "105"&Tb&"03"&Tb&"4"&Tb&"7"&Tb&text gives
                ' L1=4, L2=7, L3=9 and L4=11. So BkN = Mid(Dt,5,2) = "03", Cp = Mid(Dt,8,1) = "4"
                ' and Vs = Mid(Dt,10,1) = "7", and the verse text starts after L4. The same
                ' parsing is repeated in each branch and handler below.
                L1 = InStr(Dt, Tb, CompareMethod.Text) '1 つ目の 特殊文字（Tb）の位置　インスト　戻りは位置の値
                L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text) '　　2
                L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text) '　3
                L4 = InStr(L3 + 1, Dt, Tb, CompareMethod.Text) '　4
                BkN = LTrim(Mid(Dt, L1 + 1, L2 - L1 - 1)) '　実行時エラー！　ミットはスタートが0では失敗する？
                Cp = LTrim(Mid(Dt, L2 + 1, L3 - L2 - 1))
                Vs = LTrim(Mid(Dt, L3 + 1, L4 - L3 - 1))
                ' BkN is converted to a number to index Ebka, and the label is that entry, a
                ' space, then Cp:Vs. 続編章表示ToolStripMenuItem_Click later takes the first three
                ' characters as the book key and the digits from position 5 up to the colon as the
                ' chapter.
                Dt1 = Ebka(CInt(BkN)) + Space(1) + Cp + ":" + Vs
                CheckedListBox1.Items.Add(Dt1)
            Next
            ' Setting index 0 raises CheckedListBox1_SelectedIndexChanged, which displays and
            ' highlights the first verse; n = 0 has already returned above, so an item exists.
            CheckedListBox1.SelectedIndex = 0
            CheckedListBox1.Focus()
            Cursor.Current = Cursors.Default
            GoTo ReturnX
' Exact-match path: the same LIKE query supplies the candidates. A row is kept only when the first
' occurrence of the term has no neighbour of the same class on either side, so the term is not
' part of a longer kanji or katakana run.
kanzen:
            Dt = TextBox1.Text
            '文字列長さ
            For J = 1 To Len(Dt)
                b = Mid(Dt, J, 1)
                b_Checker()
            Next

            FileName1 = "AppBibleDb.mdb"

            Data = "Select * From Skdz Where text LIKE '%" + Replace(Dt, "'", "''") + "%'"
            UseDb()
            rs1.Open(f)
            n = rs1.RecordCount
            For i = 1 To n
                strID = rs1.Fields("ID").Value.ToString
                BkN = rs1.Fields("strBkN").Value.ToString
                Cp = rs1.Fields("Cp").Value.ToString
                Vs = rs1.Fields("Vs").Value.ToString
                TextX = rs1.Fields("text").Value.ToString
                If CInt(Vs) <> 0 Then
                    ' The class of the term is decided by its first character alone. If b_Checker
                    ' sets neither vKanji nor vKataKana, the row is never added, so a term
                    ' starting with any other kind of character finds nothing here.
                    Dt = LTrim(RTrim(TextBox1.Text))
                    b = Strings.Left(Dt, 1)
                    b_Checker()
                    Dt0 = CStr(rs1.Fields("TEXT").Value)
                    Dim x1 As Integer
                    If vKanji = True Then
                        ' x1 is the first occurrence under text comparison. At x1 = 1 there is no
                        ' preceding character, so b is "" for b_Checker2; the following character
                        ' is at x1 + Len(Dt). Example: a two-character term found at 5 checks
                        ' characters 4 and 7, and if b_Checker2 sets vKanji2 for either, the row
                        ' is dropped. Only the first occurrence is tested, so a later standalone
                        ' occurrence does not keep the row.
                        x1 = InStr(Dt0, Dt, CompareMethod.Text)
                        If x1 = 1 Then
                            b = ""
                            b_Checker2()
                        Else
                            b = Mid(Dt0, x1 - 1, 1)
                            b_Checker2()
                        End If
                        If vKanji2 <> True Then
                            b = Mid(Dt0, Len(Dt) + x1, 1)
                            b_Checker2()
                            If vKanji2 <> True Then
                                If InStr(TextX, Dt, CompareMethod.Binary) <> 0 Then
                                    ResultList.Items.Add(strID & Tb & BkN & Tb & Cp & Tb & Vs & Tb & TextX)
                                End If
                            End If
                        End If
                    End If
                    ' Same neighbour test for katakana terms, using vKataKana2 instead.
                    If vKataKana = True Then
                        x1 = InStr(Dt0, Dt, CompareMethod.Text)
                        If x1 = 1 Then
                            b = ""
                            b_Checker2()
                        Else
                            b = Mid(Dt0, x1 - 1, 1)
                            b_Checker2()
                        End If
                        If vKataKana2 <> True Then
                            b = Mid(Dt0, Len(Dt) + x1, 1)
                            b_Checker2()
                            If vKataKana2 <> True Then
                                If InStr(TextX, Dt, CompareMethod.Binary) <> 0 Then
                                    ResultList.Items.Add(strID & Tb & BkN & Tb & Cp & Tb & Vs & Tb & TextX)
                                End If
                            End If
                        End If
                    End If

                End If
                rs1.MoveNext()
            Next
            rs1.Close()
            'LikeではX2X1を完全に１文字ずつ検索できない
            n = ResultList.Items.Count
            If n = 0 Then
                MsgBox("完全一致検索の文字列 " & Chr(34) & TextBox1.Text & Chr(34) & "はありません。", MsgBoxStyle.Information, jcbr)
                GoTo ReturnX
            End If
            Label6.Text = Chr(34) + TextBox1.Text + Chr(34) + Space(1) & n & "節"
            ' Load leaves RichTextBox1 disabled, so it is enabled once results exist.
            RichTextBox1.Enabled = True
            RichTextBox1.Text = ""
            RichTextBox1.Font = JpnFont
            For J = 1 To n
                Dt = CStr(ResultList.Items(J - 1))
                L1 = InStr(Dt, Tb, CompareMethod.Text) '1 つ目の 特殊文字（Tb）の位置　インスト　戻りは位置の値
                L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text) '　　2
                L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text) '　3
                L4 = InStr(L3 + 1, Dt, Tb, CompareMethod.Text) '　4

                BkN = LTrim(Mid(Dt, L1 + 1, L2 - L1 - 1)) '　実行時エラー！　ミットはスタートが0では失敗する？
                Cp = LTrim(Mid(Dt, L2 + 1, L3 - L2 - 1))
                Vs = LTrim(Mid(Dt, L3 + 1, L4 - L3 - 1))
                Dt1 = Ebka(CInt(BkN)) + Space(1) + Cp + ":" + Vs
                CheckedListBox1.Items.Add(Dt1)
            Next
            CheckedListBox1.SelectedIndex = 0
            CheckedListBox1.Focus()
            Cursor.Current = Cursors.Default
            GoTo ReturnX
        End If
        ' AND mode: TextBox2 gets the same empty and one-kana checks that TextBox1 got above, and
        ' rows must then match both LIKE patterns. No InStr recheck follows, and an empty result
        ' just returns with the count 0 in Label6 and no message.
        If KenAnd = True Then
            Dt = LTrim(RTrim(TextBox2.Text))
            If Dt = "" Then
                MsgBox("AND 検索する文字列を入力してください。", MsgBoxStyle.Exclamation, jcbr)
                GoTo ReturnX
            End If
            If Len(Dt) = 1 Then
                b = Dt
                b_Checker()
                If vHiraKana = True Or vKataKana = True Then
                    MsgBox("ひらかな/カタカナの一文字の検索はできません。", MsgBoxStyle.Critical, jcbr)
                    GoTo ReturnX
                End If
            End If

            If KenAnd = True Then
                Dt = TextBox1.Text
                Dt2 = TextBox2.Text

                Cursor.Current = Cursors.WaitCursor
                FileName1 = "AppBibleDb.mdb"
                ' Each term has its single quotes doubled, and the two conditions are joined with
                ' AND inside parentheses.
                Data = "Select * From Skdz Where (TEXT LIKE '%" + Replace(Dt, "'", "''") + "%') and ( TEXT LIKE '%" + Replace(Dt2, "'", "''") + "%')"
                UseDb()
                rs1.Open(f)
                n = rs1.RecordCount

                Dim strID As String
                Dim BkN As String
                Dim Cp As String
                Dim Vs As String
                Dim TextX As String
                For i = 1 To n
                    strID = rs1.Fields("ID").Value.ToString
                    BkN = rs1.Fields("strBkN").Value.ToString
                    Cp = rs1.Fields("Cp").Value.ToString
                    Vs = rs1.Fields("Vs").Value.ToString
                    TextX = rs1.Fields("text").Value.ToString
                    If CInt(Vs) <> 0 Then
                        ResultList.Items.Add(strID & Tb & BkN & Tb & Cp & Tb & Vs & Tb & TextX)

                    End If
                    rs1.MoveNext()
                Next
                rs1.Close()

                n = ResultList.Items.Count
                Label6.Text = Chr(34) + TextBox1.Text + Chr(34) + " AND " & TextBox2.Text + Space(1) & n & "節"
                RichTextBox1.Text = ""
                RichTextBox1.Font = JpnFont
                If n = 0 Then
                    Cursor.Current = Cursors.Default
                    GoTo ReturnX
                End If
                For J = 1 To n
                    Dt = CStr(ResultList.Items(J - 1))
                    L1 = InStr(Dt, Tb, CompareMethod.Text) '1 つ目の 特殊文字（Tb）の位置　インスト　戻りは位置の値
                    L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text) '　　2
                    L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text) '　3
                    L4 = InStr(L3 + 1, Dt, Tb, CompareMethod.Text) '　4
                    BkN = LTrim(Mid(Dt, L1 + 1, L2 - L1 - 1)) '　実行時エラー！　ミットはスタートが0では失敗する？
                    Cp = LTrim(Mid(Dt, L2 + 1, L3 - L2 - 1))
                    Vs = LTrim(Mid(Dt, L3 + 1, L4 - L3 - 1))
                    Dt1 = Ebka(CInt(BkN)) + Space(1) + Cp + ":" + Vs
                    CheckedListBox1.Items.Add(Dt1)
                Next
                CheckedListBox1.SelectedIndex = 0
                CheckedListBox1.Focus()
                Cursor.Current = Cursors.Default
                GoTo ReturnX
            End If
        End If
        ' OR mode lists rows that match either pattern. Only an empty TextBox3 is rejected; it is
        ' not trimmed, and the one-character kana check is not applied to it.
        If kenOr = True Then
            Cursor.Current = Cursors.WaitCursor
            Dt = TextBox1.Text
            Dt3 = TextBox3.Text

            If Dt3 = "" Then
                MsgBox("OR 検索する文字列を入力してください。", MsgBoxStyle.Exclamation, jcbr)
                GoTo ReturnX
            End If
            Cursor.Current = Cursors.WaitCursor
            FileName1 = "AppBibleDb.mdb"
            Data = "Select * From Skdz Where (TEXT LIKE '%" + Replace(Dt, "'", "''") + "%') OR ( TEXT LIKE '%" + Replace(Dt3, "'", "''") + "%')"
            UseDb()
            rs1.Open(f)
            n = rs1.RecordCount

            Dim strID As String
            Dim BkN As String
            Dim Cp As String
            Dim Vs As String
            Dim TextX As String
            For i = 1 To n
                strID = rs1.Fields("ID").Value.ToString
                BkN = rs1.Fields("strBkN").Value.ToString
                Cp = rs1.Fields("Cp").Value.ToString
                Vs = rs1.Fields("Vs").Value.ToString
                TextX = rs1.Fields("text").Value.ToString
                If CInt(Vs) <> 0 Then
                    ResultList.Items.Add(strID & Tb & BkN & Tb & Cp & Tb & Vs & Tb & TextX)

                End If
                rs1.MoveNext()
            Next


            rs1.Close()

            n = ResultList.Items.Count
            Label6.Text = Chr(34) + TextBox1.Text + Chr(34) + " OR " & TextBox3.Text + Space(1) & n & "節"
            RichTextBox1.Text = ""
            RichTextBox1.Font = JpnFont
            If n = 0 Then
                Cursor.Current = Cursors.Default
                GoTo ReturnX
            End If
            For J = 1 To n
                Dt = CStr(ResultList.Items(J - 1))
                L1 = InStr(Dt, Tb, CompareMethod.Text) '1 つ目の 特殊文字（Tb）の位置　インスト　戻りは位置の値
                L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text) '　　2
                L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text) '　3
                L4 = InStr(L3 + 1, Dt, Tb, CompareMethod.Text) '　4
                BkN = LTrim(Mid(Dt, L1 + 1, L2 - L1 - 1)) '　実行時エラー！　ミットはスタートが0では失敗する？
                Cp = LTrim(Mid(Dt, L2 + 1, L3 - L2 - 1))
                Vs = LTrim(Mid(Dt, L3 + 1, L4 - L3 - 1))
                Dt1 = Ebka(CInt(BkN)) + Space(1) + Cp + ":" + Vs
                CheckedListBox1.Items.Add(Dt1)
            Next
            CheckedListBox1.SelectedIndex = 0
            CheckedListBox1.Focus()
            Cursor.Current = Cursors.Default
            GoTo ReturnX
        End If
' Every early exit and each finished branch jumps here.
ReturnX:
    End Sub
    ''' <summary>
    ''' mkKen is 0 once this form has closed; Load sets it to 1.
    ''' </summary>
    Private Sub frmZ語句検索_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        mkKen = 0
    End Sub
    ''' <summary>
    ''' Selecting RadioButton3 raises its CheckedChanged handler when the state changes, which sets
    ''' single-term mode. Exact match is turned off, and the verse box stays disabled until a result
    ''' is chosen.
    ''' </summary>
    Private Sub frmZ語句検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mkKen = 1
        Label1.Text = ""  '前回情報を識別させない
        Label6.Text = ""  '前回情報を識別させない
        RadioButton3.Checked = True
        Me.CheckKan.Checked = False
        RichTextBox1.Enabled = False
    End Sub
    ''' <summary>
    ''' Shows the verse for the selected label. The ResultList entry at the same index is parsed
    ''' back into BkN, Cp, Vs and text, and the book's 書名 and eBook from 続編表 go into the tooltip.
    ''' Each occurrence of the search terms is then made bold, red for TextBox1 and blue for the AND
    ''' or OR term.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        RichTextBox1.Enabled = True
        ToolTip1.Active = False
        RichTextBox1.Text = ""
        RichTextBox1.ForeColor = Color.Black
        ' Label1 keeps the selected label for 続編章表示ToolStripMenuItem_Click to parse.
        Label1.Text = CheckedListBox1.SelectedItem.ToString
        Dim ID As Integer = CheckedListBox1.SelectedIndex
        Dt = CStr(ResultList.Items(ID))

        L1 = InStr(Dt, Tb, CompareMethod.Text) '1 つ目の 特殊文字（Tb）の位置　インスト　戻りは位置の値
        L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text)
        L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text) '　3
        L4 = InStr(L3 + 1, Dt, Tb, CompareMethod.Text) '　4

        Dim BkN As String = LTrim(Mid(Dt, L1 + 1, L2 - L1 - 1)) '　実行時エラー！　ミットはスタートが0では失敗する？
        Dim Cp As String = LTrim(Mid(Dt, L2 + 1, L3 - L2 - 1))
        Dim Vs As String = LTrim(Mid(Dt, L3 + 1, L4 - L3 - 1))
        Dim TextX As String = LTrim(Strings.Right(Dt, Len(Dt) - L4))

        FileName1 = "AppTableDb.mdb"
        ' The key is the first three characters of the label, with double quotes doubled so Jet
        ' reads it as one double-quoted string. rs is read at its current row right after Open, so
        ' the key is expected to match a 続編表 row.
        Data = "select * From 続編表 Where Eabb= " + Chr(34) + Replace(Strings.Left(Label1.Text, 3), Chr(34), Chr(34) & Chr(34)) + Chr(34)
        UseDb()
        rs.Open(f)
        n = rs.RecordCount

        ToolTip1.Active = True
        ToolTip1.ToolTipTitle = rs.Fields("書名").Value.ToString
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 100
        ToolTip1.ReshowDelay = 100
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(Me.CheckedListBox1, rs.Fields("eBook").Value.ToString)
        rs.Close()

        RichTextBox1.Text = TextX
        'RichTextbox 色ぬり太文字にする　Vs本テキスト

        If KenOne = True Then
            ' The font size is rounded to an integer before the bold font is built from it.
            SizeFont = CInt(RichTextBox1.Font.Size)
            NameFont = RichTextBox1.Font.Name

            Dim boldFont As New Font(NameFont, SizeFont, FontStyle.Bold)
            ' s holds the 1-based match positions. Its bound Len(text) is enough because each
            ' match starts later than the previous one.
            Dim s(Len(RichTextBox1.Text)) As Integer

            DtR = TextBox1.Text
            i = 0
            L = 0
            ' Each pass searches from one past the previous match, so overlapping matches are
            ' found. Example: in "abcab" with term "ab", the first pass finds 1, the next,
            ' searching from 2, finds 4, and the third, from 5, returns 0 and exits;
            ' SelectionStart is the position minus 1, giving 0 and 3. Each pass recolours every
            ' match found so far, and the inner loop reuses n, overwriting its earlier value.
            Do While DtR <> ""
                s(i) = InStr(L + 1, RichTextBox1.Text, DtR, CompareMethod.Text)
                If s(i) <> 0 Then L = s(i) Else Exit Do
                i = i + 1
                For n = 1 To i  '　新機能連続に強調する
                    RichTextBox1.SelectionStart = s(n - 1) - 1
                    RichTextBox1.SelectionLength = Len(DtR)
                    RichTextBox1.SelectionColor = Color.Red
                    RichTextBox1.SelectionFont = boldFont
                Next
            Loop
        Else
            ' AND/OR mode: the first term is coloured red as above. The second term, from TextBox3
            ' in OR mode or TextBox2 otherwise, is then coloured blue; where the two overlap, the
            ' blue pass runs last and wins.
            SizeFont = CInt(RichTextBox1.Font.Size)
            NameFont = RichTextBox1.Font.Name

            Dim boldFont As New Font(NameFont, SizeFont, FontStyle.Bold)
            Dim s(Len(RichTextBox1.Text)) As Integer

            DtR = TextBox1.Text
            i = 0
            L = 0
            Do While DtR <> ""
                s(i) = InStr(L + 1, RichTextBox1.Text, DtR, CompareMethod.Text) '位置確認
                If s(i) <> 0 Then L = s(i) Else Exit Do
                i = i + 1
                For n = 1 To i
                    RichTextBox1.SelectionStart = s(n - 1) - 1
                    RichTextBox1.SelectionLength = Len(DtR)
                    RichTextBox1.SelectionColor = Color.Red
                    RichTextBox1.SelectionFont = boldFont
                Next
            Loop
            If kenOr = True Then
                DtR = TextBox3.Text
            Else
                DtR = TextBox2.Text
            End If
            ' s, i and L are reset so the second term is searched from the start of the text.
            i = 0
            L = 0
            Do While DtR <> ""
                s(i) = InStr(L + 1, RichTextBox1.Text, DtR, CompareMethod.Text) '位置確認
                If s(i) <> 0 Then L = s(i) Else Exit Do
                i = i + 1
                For n = 1 To i
                    RichTextBox1.SelectionStart = s(n - 1) - 1
                    RichTextBox1.SelectionLength = Len(DtR)

                    RichTextBox1.SelectionColor = Color.Blue

                    RichTextBox1.SelectionFont = boldFont
                Next
            Loop

        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Checks every item in CheckedListBox1.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        n = CheckedListBox1.Items.Count
        For i = 1 To n
            CheckedListBox1.SetItemCheckState(i - 1, CheckState.Checked)
        Next

    End Sub

    ''' <summary>
    ''' Unchecks every item in CheckedListBox1.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        n = CheckedListBox1.Items.Count
        For i = 1 To n
            CheckedListBox1.SetItemCheckState(i - 1, CheckState.Unchecked)
        Next
    End Sub
    ''' <summary>
    ''' Copies the checked verses as RTF. A header naming the source and the search (Label6, marked
    ''' 完全一致 when CheckKan is on) starts RichCopy2. Each checked verse is formatted in RichClip with
    ''' the TextBox1 term in red bold and appended to RichCopy2, and RichCopy2's RTF finally
    ''' replaces the clipboard. Trial mode (OppTry), no checked items or more than 250 are refused
    ''' before any work.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If OppTry = True Then
            MsgBox("試用起動では、情報をコピーすることはできません。", MsgBoxStyle.Information, jcbr)
            GoTo ReturnX
        End If
        n = CheckedListBox1.CheckedItems.Count
        If n = 0 Then
            MsgBox("コピーする箇所が設定されていません。", MsgBoxStyle.Information, jcbr)
            GoTo ReturnX
        Else
            If n > 250 Then
                MsgBox("コピーする箇所が250節を超えています。" & vbCrLf & _
                       "250節以内に設定して下さい。" & vbCrLf & _
                       "また、複数の聖書からコピーする場合には、" & vbCrLf & _
                        "コピー終了までに長時間が必要となり、" & vbCrLf & _
                        "PCに負荷がかかりますので、100節程度に抑える事をお奨めします。", MsgBoxStyle.Information, jcbr)
                GoTo ReturnX
            End If
        End If
        Cursor.Current = Cursors.WaitCursor
        Dt1 = "新共同訳旧約続編"
        If CheckKan.Checked = False Then
            Dt2 = "　[検索文字列]　" & Label6.Text
        End If
        If CheckKan.Checked = True Then
            Dt2 = "　[完全一致　検索文字列]　" & Label6.Text
        End If
        RichCopy2.Text = Dt1 & Dt2 & vbCrLf & "*******" & vbCrLf
        RichCopy2.Font = JpnFont
        RichClip.Font = JpnFont
        Label2.Font = JpnFont
        ' Check state is tested per index because the ResultList entry is fetched by that same
        ' index.
        n = CheckedListBox1.Items.Count
        Dim idx As Integer
        For idx = 1 To n
            If CheckedListBox1.GetItemChecked(idx - 1) = True Then
                RichClip.Text = ""
                RichClip.ForeColor = Color.Black
                Label2.Text = CheckedListBox1.Items(idx - 1).ToString
                Dt = CStr(ResultList.Items(idx - 1))
                L1 = InStr(Dt, Tb, CompareMethod.Text) '1 つ目の 特殊文字（Tb）の位置　インスト　戻りは位置の値
                L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text) '　　2
                L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text) '　3
                L4 = InStr(L3 + 1, Dt, Tb, CompareMethod.Text) '　4
                Dim BkN As String = LTrim(Mid(Dt, L1 + 1, L2 - L1 - 1)) '　実行時エラー！　ミットはスタートが0では失敗する？
                Dim Cp As String = LTrim(Mid(Dt, L2 + 1, L3 - L2 - 1))
                Dim Vs As String = LTrim(Mid(Dt, L3 + 1, L4 - L3 - 1))
                Dim TextX As String = LTrim(Strings.Right(Dt, Len(Dt) - L4))
                ' Each block is the label, a space, the verse text and a line of seven asterisks.
                ' Only the TextBox1 term is highlighted here, even in AND or OR mode.
                RichClip.Text = Label2.Text + Space(1) + TextX + vbCrLf + "*******"
                SizeFont = CInt(RichClip.Font.Size)
                NameFont = RichClip.Font.Name
                Dim boldFont As New Font(NameFont, SizeFont, FontStyle.Bold)
                Dim s(Len(RichClip.Text)) As Integer
                DtR = TextBox1.Text
                i = 0
                L = 0
                Do While DtR <> ""
                    s(i) = InStr(L + 1, RichClip.Text, DtR, CompareMethod.Text)
                    If s(i) <> 0 Then L = s(i) Else Exit Do
                    i = i + 1
                    For n = 1 To i  '　新機能連続に強調する
                        RichClip.SelectionStart = s(n - 1) - 1
                        RichClip.SelectionLength = Len(DtR)
                        RichClip.SelectionColor = Color.Red
                        RichClip.SelectionFont = boldFont
                    Next
                Loop
                ' The clipboard carries RichClip's RTF into RichCopy2. Assigning SelectedRtf with
                ' a zero-length selection at the end of RichCopy2 appends the formatted block
                ' instead of replacing text. Whatever the user had on the clipboard is lost.
                My.Computer.Clipboard.Clear()
                My.Computer.Clipboard.SetText(RichClip.Rtf, TextDataFormat.Rtf)
                My.Computer.Clipboard.SetText(RichClip.Rtf, TextDataFormat.Rtf)
                RichCopy2.SelectionStart = Len(RichCopy2.Text)
                RichCopy2.SelectionLength = 0
                RichCopy2.SelectedRtf = My.Computer.Clipboard.GetText(TextDataFormat.Rtf)
            End If
        Next
        ' The whole RichCopy2 document replaces the last per-verse block on the clipboard.
        My.Computer.Clipboard.SetText(RichCopy2.Rtf, TextDataFormat.Rtf)
        MsgBox("情報をRTF(色分け)コピーしました。", MsgBoxStyle.Information, jcbr)
        Cursor.Current = Cursors.Default
ReturnX:
    End Sub
    ''' <summary>
    ''' Single-term mode clears and disables both extra term boxes and their labels. It enables
    ''' CheckKan, since this is the only mode that offers exact match.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox2.Enabled = False
        Label7.Enabled = False
        TextBox3.Enabled = False
        Label8.Enabled = False

        KenOne = True
        KenAnd = False
        kenOr = False
        CheckKan.Enabled = True
    End Sub
    ''' <summary>
    ''' AND mode enables TextBox2, clears and disables the OR box, and disables CheckKan.
    ''' Button1_Click tests KenOne before KenAnd and kenOr, so only one of the three flags may be
    ''' True.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TextBox2.Enabled = True
        Label7.Enabled = True
        TextBox3.Text = ""
        TextBox3.Enabled = False
        Label8.Enabled = False

        KenOne = False
        KenAnd = True
        kenOr = False
        CheckKan.Enabled = False
    End Sub


    ''' <summary>
    ''' OR mode enables TextBox3, clears and disables the AND box, and disables CheckKan.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TextBox3.Enabled = True
        Label8.Enabled = True

        TextBox2.Text = ""
        TextBox2.Enabled = False
        Label7.Enabled = False

        KenOne = False
        KenAnd = False
        kenOr = True
        CheckKan.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the chapter of the selected verse in a new frm聖書ウインドウS child of StartMDI続編. If the
    ''' parent's close-all item is enabled, all open bible windows are closed first. Label1 must
    ''' hold a label such as "ABC 12:5": the first three characters are the book key, and with the
    ''' colon at 7 the chapter is Mid(Dt, 5, 2) = "12".
    ''' </summary>
    Private Sub 続編章表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 続編章表示ToolStripMenuItem.Click
        If (StartMDI続編.全閉ToolStripMenuItem.Enabled) Then
            MsgBox("現在開かれている聖書ウインドウを全て閉じます。", MsgBoxStyle.Information, jcbr)
            StartMDI続編.全閉ToolStripMenuItem.PerformClick()
        End If
        Dt = Label1.Text
        bk = Strings.Left(Dt, 3)
        ' strDt is everything after the fourth character, the Cp:Vs part.
        strDt = Strings.Right(Dt, Len(Dt) - 4)

        FileName1 = "AppTableDb.mdb"
        Data = "select * From 続編表 Where Eabb= " + Chr(34) + Replace(bk, Chr(34), Chr(34) & Chr(34)) + Chr(34)
        UseDb()
        rs.Open(f)
        n = rs.RecordCount
        ' The 続編表 ID becomes i, which indexes zBook directly, so it must lie between 1 and 15.
        ' zBook turns it into the two-digit strBkn code used in Skdz, for example 7 becomes "07".
        i = CInt(rs.Fields("ID").Value)
        rs.Close()
        L = InStr(Dt, ":", CompareMethod.Text)
        Dim CpX As String = Mid(Dt, 5, L - 5)
        CpN = CInt(CpX)
        FileName1 = "AppBibleDb.mdb"

        Dim zBook(15) As String
        zBook(1) = "01"
        zBook(2) = "02"
        zBook(3) = "03"
        zBook(4) = "04"
        zBook(5) = "05"
        zBook(6) = "06"
        zBook(7) = "07"
        zBook(8) = "08"
        zBook(9) = "09"
        zBook(10) = "10"
        zBook(11) = "11"
        zBook(12) = "12"
        zBook(13) = "13"
        zBook(14) = "14"
        zBook(15) = "15"
        ' strBkn is compared as a double-quoted text value and Cp as a number.
        Data = "Select * From Skdz Where (strBkn =" & Chr(34) & zBook(i) & Chr(34) & ") and ( Cp = " & CpN & ")"
        UseDb()
        rs.Open(f)
        n = rs.RecordCount
        ' zBkN, CpN and ListBox3 are filled before the window is created.
        zBkN = CStr(i)
        ListBox3.Items.Clear()
        Dim Id As Integer
        Dim Ts As String
        Dim vs As Integer
        Dim Cp As Integer
        For J = 1 To n
            Id = CInt(rs.Fields("ID").Value)
            vs = CInt(rs.Fields("Vs").Value)
            Cp = CInt(rs.Fields("Cp").Value)
            Ts = rs.Fields("text").Value.ToString
            Dim strID As String = LTrim(RTrim(CStr(Id)))
            ' IDs are left-padded with zeros to four digits: 7 becomes "0007" and 123 becomes
            ' "0123", while longer IDs are unchanged. ListBox3 entries hold ID, Cp, Vs and text,
            ' without the book field that ResultList entries carry.
            If Len(strID) = 1 Then strID = "000" + strID
            If Len(strID) = 2 Then strID = "00" + strID
            If Len(strID) = 3 Then strID = "0" + strID
            Dt = strID + Tb + CStr(Cp) + Tb + CStr(vs) + Tb + Ts
            ListBox3.Items.Add(Dt)
            rs.MoveNext()
        Next
        rs.Close()
        ' Any window flagged by mkBwS = 1 is closed before the new one is created and sized to
        ' WinW_ by WinH_.
        If mkBwS = 1 Then winBwS.Close()
        winBwS = New frm聖書ウインドウS
        winBwS.MdiParent = StartMDI続編
        winBwS.Size = New System.Drawing.Size(WinW_, WinH_)
        winBwS.Show()


    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

End Class
