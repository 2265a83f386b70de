Imports ADODB
''' <summary>
''' Start-up MDI window for the 旧約続編 viewer: on load it allows only one running copy, requires the
''' host Bible install, runs the trial counter or registration check, loads the book-name table, the
''' Japanese display font and the saved window size, and then shows a tray balloon. Each menu
''' handler opens one child form inside this window, usually as a fresh instance at the top-left
''' corner. Open-window state lives in shared flags (mkTree, mkTreeK, mkZt, oMtHelp, oMeTry and
''' others) that the handlers check to close or skip a window. The font chosen in the settings
''' dialog is written to files\Jfont.txt and read back at the next start.
''' </summary>
Public Class StartMDI続編

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub 書章節から開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 書章節から開くToolStripMenuItem.Click
        ' 書章 and 小見出し trees are used one at a time: an open 小見出し tree is closed with a notice, and
        ' any existing 書章 tree is closed so that only the new instance stays open.
        If mkTreeK = 1 Then
            MsgBox("「書章」から開く機能へ移行します。", vbInformation, evnorex) : winTreeK.Close()
        End If
        If mkTree = 1 Then winTree.Close()

        '書名一覧リスト
        winTree = New frm続編書TreeView
        '座標設定
        winTree.Location = New Point(0, 0)

        winTree.MdiParent = Me

        winTree.Show()                  'init/現況新規時作成のウインドーの表示
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        ' The tray icon is hidden before End, because End stops the process at once and a visible
        ' icon can otherwise stay in the tray.
        NotifyIcon1.Visible = False
        End
    End Sub

    Private Sub 終了ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem1.Click
        ' Asks for confirmation, unlike the other exit item at 25, which quits without asking.
        response = MsgBox("続編を終了しますか？", MsgBoxStyle.YesNo, evnorex)
        If response = MsgBoxResult.No Then Exit Sub
        NotifyIcon1.Visible = False
        End
    End Sub

    Private Sub StartMDI続編_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        NotifyIcon1.Visible = False
    End Sub

    Private Sub StartMDI続編_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The process list includes this process, so an upper bound above 0 means a second copy is
        ' running; the new copy then clears the clipboard and quits.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            My.Computer.Clipboard.Clear() : End
        End If

        CheckJB1MePath()

        ' When the fixed 2017 install exists, its folder replaces whatever path CheckJB1MePath
        ' found, and the title is changed to the 2017 caption.
        f = "C:\solmetix\JB2017\JB2017.exe"
        If My.Computer.FileSystem.FileExists(f) Then
            strJB1Path = "C:\solmetix\JB2017"
            Me.Text = "新共同訳　旧約続編　2017 起動画面"
        End If
        ' With no host install found, Load stops here, so the trial check, the book table, the
        ' font and the window size are never loaded.
        If strJB1Path = "" Then MsgBox("J-ばいぶる2008/2017がインストールされていません。" _
                                 + vbCrLf + "旧約続編は利用できません。", MsgBoxStyle.Exclamation, evnorex) : Exit Sub

        CheckJxInfo()
        Dim F2 As String = DtF2(10)
        ' Reads DtF2 after CheckJxInfo; entry 1 equal to "evnorex" means trial use, and entry 10
        ' then holds the launch count or "本登録".
        If DtF2(1) = "evnorex" Then
            OppTry = True
            If DtF2(10) = "0" Then
                ' A count of "0" means first launch: the entry form is shown, the menu is disabled
                ' and this window is minimized.
                frm初期エントリー.Show() : Me.MenuStrip1.Enabled = False : WindowState = FormWindowState.Minimized
                Exit Sub
            Else
                If DtF2(10) <> "本登録" Then
                    ' The limit check runs before the increment, so a stored 7 still starts and is
                    ' written back as 8, and the next start with 8 opens registration instead.
                    If CInt(DtF2(10)) > 7 Then
                        MsgBox("試用起動が７回を超えました。" + vbCrLf + "旧約続編本登録画面を開きます。", vbInformation, evnorex)
                        MenuStrip1.Enabled = False
                        ' The registration form opens only when oMeTry is not 1, which avoids a
                        ' second copy; Load then ends either way.
                        If oMeTry <> 1 Then
                            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
                            '書名一覧リスト
                            winEtry = New frm本登録画面_新規
                            winEtry.MdiParent = Me
                            winEtry.Show()
                        End If
                        Exit Sub
                    End If
                    'JBZinfo/info/ID10
                    Data = "select * From info Where ID = 10"
                    v = PassW3
                    FileLoc1 = My.Application.Info.DirectoryPath + "\help\support\JBZinfo.mdb"
                    ' Opens the password-protected Jet database under help\support using PassW3.
                    With cNn1
                        .Provider = "Microsoft.Jet.OLEDB.4.0"
                        v = FileLoc1 : .Properties("Data Source").Value = v
                        v = PassW3 : .Properties("Jet OLEDB:Database Password").Value = v
                        .Open()
                    End With
                    With rs
                        ' A dynamic, optimistic-lock cursor is used so that the Update below can
                        ' write the row.
                        .CursorType = CursorTypeEnum.adOpenDynamic
                        .LockType = LockTypeEnum.adLockOptimistic
                        .Open(Data, cNn1)
                    End With

                    Dt0 = DtF2(10)
                    ' Trace: a stored "3" is written as "4"; the balloon at the end still shows
                    ' the value read at start-up.
                    Dt = CStr(CInt(Dt0) + 1) '書込用
                    With rs
                        .Fields("F2").Value = Dt
                        .Update()
                    End With

                    ' rs and cNn1 are shared, so both are closed here before rs is opened again
                    ' for the book table.
                    rs.Close() : cNn1.Close()
                End If
            End If
        Else
            ' Registered use hides the registration menu item.
            OppTry = False
            本登録ToolStripMenuItem.Enabled = False
        End If

        '起動時設定
        全閉ToolStripMenuItem.Enabled = False

        '読込は　新規時/1回のみ
        '書名一覧
        FileName1 = "AppTableDb.mdb"
        ' Reads every 続編表 row with ID above 0 into the Ebk, Ebka, Jbk and Jbka arrays, starting at
        ' index 1, in recordset order.
        Data = "select * From 続編表 Where ID > 0"
        UseDb()
        rs.Open(f)
        n = rs.RecordCount

        For i = 1 To n
            'Ebkかえぶっく名_イー・ブック名
            '"Bible.ini"項目 e0&i&
            Ebk(i) = rs.Fields("Ebook").Value.ToString
            Ebka(i) = rs.Fields("Eabb").Value.ToString
            Jbk(i) = rs.Fields("書名").Value.ToString
            Jbka(i) = rs.Fields("略号").Value.ToString
            Dt = Jbk(i) + "," + Jbka(i) + "," + Ebka(i) + "," + Ebk(i)
            rs.MoveNext()
        Next i

        rs.Close()

        'system/Jfont.txtの読込
        FileName1 = "Jfont.txt"
        FileLoc1 = My.Application.Info.DirectoryPath + "\files\" + FileName1
        fileNo = FreeFile()
        FileOpen(fileNo, FileLoc1, OpenMode.Input)
        ' Jfont.txt has three lines in this order: font name, integer size, and style text.
        Dt = LineInput(fileNo) : i = CInt(LineInput(fileNo)) : Data = LineInput(fileNo)
        ' The style checks run in sequence, so the last match wins: "FontStyle.Bold, Italic" ends
        ' as Italic only; if nothing matches, JpnFont keeps its previous value.
        If InStr(Data, "Regular") <> 0 Then JpnFont = New System.Drawing.Font(Dt, i, FontStyle.Regular)
        If InStr(Data, "Bold") <> 0 Then JpnFont = New System.Drawing.Font(Dt, i, FontStyle.Bold)
        If InStr(Data, "Italic") <> 0 Then JpnFont = New System.Drawing.Font(Dt, i, FontStyle.Italic)
        FileClose(fileNo)

        ' temp\MyBwSize.ini holds two integer lines, width and then height, stored in WinW_ and
        ' WinH_.
        Dim sizeLoc As String = My.Application.Info.DirectoryPath + "\temp\MyBwSize.ini"
        fileNo = FreeFile()
        FileOpen(fileNo, sizeLoc, OpenMode.Input)
        Dt = LineInput(fileNo) : WinW_ = CInt(Dt)
        Dt = LineInput(fileNo) : WinH_ = CInt(Dt)
        FileClose(fileNo)

        WindowState = FormWindowState.Maximized

        ' The trial balloon shows the launch count; the registered balloon shows DtF2(1) and the
        ' product version of JB2008Z.exe.
        If OppTry = True Then
            FileName1 = "JB2008Z.exe"
            FileLoc1 = My.Application.Info.DirectoryPath + "\" + FileName1
            Dim product_ver As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(FileLoc1)
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipTitle = "旧約続編 試用起動中　"
            NotifyIcon1.BalloonTipText = "[" & DtF2(10) & "]回目"
            NotifyIcon1.ShowBalloonTip(10000)
        Else
            FileName1 = "JB2008Z.exe"
            FileLoc1 = My.Application.Info.DirectoryPath + "\" + FileName1
            Dim product_ver As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(FileLoc1)
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipTitle = "旧約続編 実行中"
            NotifyIcon1.BalloonTipText = "利用者：" & DtF2(1) & " " & "[" & product_ver.ProductVersion.ToString & "]"
            NotifyIcon1.ShowBalloonTip(10000)
        End If

    End Sub

    Private Sub 語句検索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 語句検索ToolStripMenuItem.Click
        ' Only one search window is created while mkKen is 1.
        If mkKen = 1 Then Exit Sub

        winKen = New frmZ語句検索
        winKen.MdiParent = Me
        winKen.Show()                  'init/現況新規時作成のウインドーの表示
    End Sub

    Private Sub 設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定ToolStripMenuItem.Click
        Dim myDialog As FontDialog = New FontDialog()
        'エフェクトを表示する
        myDialog.ShowEffects = False
        'ヘルプボタンを表示する
        myDialog.ShowHelp = False
        '垂直フォントも表示できるようにする
        myDialog.AllowVerticalFonts = False
        ' The dialog starts from the current display font.
        myDialog.Font = JpnFont
        If myDialog.ShowDialog() = DialogResult.OK Then
            response = MsgBox("日本語表示フォントを変更しますか？" + vbCrLf + "書体：" + myDialog.Font.Name + " サイズ：" + myDialog.Font.Size.ToString + " " + myDialog.Font.Style.ToString, MsgBoxStyle.OkCancel, evnorex)
            If response = MsgBoxResult.Cancel Then Exit Sub

            'Jfont.txt書込都度/新規時作成
            FileName1 = "Jfont.txt"
            FileLoc1 = My.Application.Info.DirectoryPath + "\files\" + FileName1
            fileNo = FreeFile()
            FileOpen(fileNo, FileLoc1, OpenMode.Output)
            Dt = myDialog.Font.Name : Print(fileNo, Dt + vbCrLf)
            ' i is an Integer, so the size is rounded when stored: 10.5 becomes 10 and 11.5
            ' becomes 12 under banker's rounding.
            i = myDialog.Font.Size : Print(fileNo, CStr(i) + vbCrLf)
            ' Writes a "FontStyle." prefix; the InStr tests at start-up and just below still match
            ' the style names inside it.
            Data = "FontStyle." & myDialog.Font.Style.ToString : Print(fileNo, Data + vbCrLf)

            FileClose(fileNo)

            ' The same last-match-wins rule as at start-up applies, so the new font takes effect
            ' at once without a restart.
            If InStr(Data, "Regular") <> 0 Then JpnFont = New System.Drawing.Font(Dt, i, FontStyle.Regular)
            If InStr(Data, "Bold") <> 0 Then JpnFont = New System.Drawing.Font(Dt, i, FontStyle.Bold)
            If InStr(Data, "Italic") <> 0 Then JpnFont = New System.Drawing.Font(Dt, i, FontStyle.Italic)

        Else
            Exit Sub
        End If

    End Sub

    Private Sub 全閉ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全閉ToolStripMenuItem.Click
        Dim i As Integer
        If PanB <> 0 Then
            ' Closes the child windows counted by PanB and PanBk; a count of 0 skips that loop.
            For i = 1 To PanB
                WinPanB(i).Close()
            Next
        End If
        If PanBk <> 0 Then
            For i = 1 To PanBk
                WinPanBk(i).Close()
            Next
        End If

    End Sub

    Private Sub 続編を開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 続編を開くToolStripMenuItem.Click

    End Sub

    Private Sub 小見出しから開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 小見出しから開くToolStripMenuItem.Click
        If mkTree = 1 Then
            MsgBox("「小見出し」から開く機能へ移行します。", vbInformation, evnorex) : winTree.Close()
        End If
        ' Mirrors the 書章 handler: the other tree type is closed with a notice, and any old 小見出し
        ' tree is replaced.
        If mkTreeK = 1 Then winTreeK.Close()

        '書名一覧リスト
        winTreeK = New frmTree小見出し
        '座標設定
        winTreeK.Location = New Point(0, 0)

        winTreeK.MdiParent = Me

        winTreeK.Show()                  'init/現況新規時作成のウインドーの表示
    End Sub

    Private Sub 書名略号ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 書名略号ToolStripMenuItem.Click
        ' Any open name/abbreviation list is closed, and a fresh one is shown at the top-left.
        If mkZt = 1 Then winZt.Close()

        '書名一覧リスト
        winZt = New frm続編_書名_略号一覧
        '座標設定
        winZt.Location = New Point(0, 0)

        winZt.MdiParent = Me

        winZt.Show()                  'init/現況新規時作成のウインドーの表示

    End Sub

    Private Sub マニュアルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マニュアルToolStripMenuItem.Click
        Cursor.Current = Cursors.WaitCursor
        ' A new manual opens only when oMtHelp is no longer 1 after the close above.
        If oMtHelp = 1 Then winManual.Close()
        If oMtHelp <> 1 Then
            winManual = New frmマニュアル
            '座標設定
            winManual.Location = New Point(0, 0)
            winManual.MdiParent = Me
            Cursor.Current = Cursors.WaitCursor
            winManual.Show()                  'init/現況新規時作成のウインドーの表示
            Cursor.Current = Cursors.Default

        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        ' No second version window is created while OpenMakerVeR is 1.
        If OpenMakerVeR = 1 Then Exit Sub
        '書名一覧リスト
        winVer = New frmバージョン情報
        '座標設定
        winVer.Location = New Point(0, 0)

        winVer.MdiParent = Me

        winVer.Show()                  'init/現況新規時作成のウインドーの表示
    End Sub

    Private Sub メールによるサポートの書式ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles メールによるサポートの書式ToolStripMenuItem.Click
        Cursor.Current = Cursors.WaitCursor
        If oMfmH = 1 Then Exit Sub
        '書名一覧リスト
        winfmH = New frmメール書式
        '座標設定
        winfmH.Location = New Point(0, 0)

        winfmH.MdiParent = Me

        winfmH.Show()                  'init/現況新規時作成のウインドーの表示
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub オンラインサポートToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オンラインサポートToolStripMenuItem.Click
        FileLoc1 = My.Application.Info.DirectoryPath + "\www\Jb2008_Z.htm"
        If oMwos = 1 Then winWoS.Close()

        '書名一覧リスト
        winWoS = New frmオンラインサポート
        ' The local support page is loaded into the browser before the form is shown.
        winWoS.WebBrowser1.Navigate(FileLoc1)
        '座標設定
        winWoS.Location = New Point(0, 0)

        winWoS.MdiParent = Me

        winWoS.Show()                  'init/現況新規時作成のウインドーの表示
    End Sub

    Private Sub 最新情報を入手ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最新情報を入手ToolStripMenuItem.Click
        ' While OpenMakerWeB is 1 the handler does nothing; otherwise the news page is downloaded
        ' into News\dlJNoZ.htm.
        If OpenMakerWeB = 1 Then Exit Sub
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "ｵﾝﾗｲﾝ情報を探しています。"
        NotifyIcon1.BalloonTipText = "旧約続編　ﾈｯﾄ接続中!"
        NotifyIcon1.ShowBalloonTip(10000)

        FileName1 = "dlJNoZ.htm"
        FileLoc1 = My.Application.Info.DirectoryPath + "\News\" + FileName1

        WebName1 = "http://news.example/bible/JNoZ.htm"

        Try
            Dim wc As New System.Net.WebClient()
            wc.DownloadFile(WebName1, FileLoc1)
        Catch ex As Exception
            ' On a download error only the message is shown and no news window opens.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, evnorex) : Exit Sub
        End Try

        Dim OnLineWin As New frm最新情報
        OnLineWin.Text = "On Line Web Information"
        OnLineWin.WebBrowser1.Navigate(FileLoc1)
        OnLineWin.MdiParent = Me
        OnLineWin.Show()

    End Sub

    Private Sub 自動更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自動更新ToolStripMenuItem.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "更新ﾌﾟﾛｸﾞﾗﾑの有無を調べます。" + vbCrLf + "存在する場合、自動更新画面が表示されます。"
        NotifyIcon1.BalloonTipText = "旧約続編　ﾈｯﾄ接続中!"
        NotifyIcon1.ShowBalloonTip(10000)

        Dim SName As String

        FileName1 = "Pro3.exe"
        FileLoc1 = My.Application.Info.DirectoryPath + "\" + FileName1
        ' The update program is downloaded over the current Pro3.exe in the application folder.
        SName = "https://update.example/testup/pro3/joz/files/" + FileName1

        Try
            Dim wc As New System.Net.WebClient()
            wc.DownloadFile(SName, FileLoc1)

            Dim product_ver As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(FileLoc1)
            Dt = product_ver.ProductVersion : Dt1 = product_ver.ProductVersion.ToString
            Dim ch As String
            ' BOX is the product version with the dots removed, for example "1.0.5" becomes "105".
            BOX = "" : For i = 1 To Len(Dt)
                ch = Mid(Dt, i, 1)
                If ch = "." Then ch = ""
                BOX = BOX + ch
            Next i

            Dim JBZFF As String = My.Application.Info.DirectoryPath + "\JB2008Z.exe"
            Dim product_ver2 As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(JBZFF) : Dt2 = product_ver2.ProductVersion.ToString
            ' The two version strings are compared for inequality only, so any difference, older
            ' or newer, starts the downloaded program and ends this one.
            If product_ver.ProductVersion <> product_ver2.ProductVersion Then Shell(FileLoc1, AppWinStyle.NormalFocus) : Me.Close() : End
            MsgBox("ﾈｯﾄ上に[旧約続編]の更新ﾌｧｲﾙはありません。", vbInformation, evnorex) : Exit Sub
        Catch ex As Exception
            ' Download or version-read errors are reported, and the application keeps running.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "obnolin") : Exit Sub
        End Try

    End Sub

    Private Sub 本登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 本登録ToolStripMenuItem.Click
        ' Only one registration window is created while oMeTry is 1.
        If oMeTry = 1 Then Exit Sub
        '書名一覧リスト
        winEtry = New frm本登録画面_新規

        winEtry.MdiParent = Me

        winEtry.Show()                  'init/現況新規時作成のウインドーの表示
    End Sub

End Class
