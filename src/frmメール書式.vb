''' <summary>
''' Builds a plain-text diagnostic report for attaching to a support mail. On load the form shows an
''' RTF file and an HTML page from the application folder, and sets the shared flag oMfmH to 1;
''' closing the form sets it back to 0. The button writes system figures to a file under temp and
''' reads that file back into ListBox1 after four fixed notice lines. It then appends any optional
''' temp files and non-empty shared path strings, and copies every list line to a file of the same
''' name on the desktop.
''' </summary>
Public Class frmメール書式

    Private Sub frmメール書式_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Together with the load handler, this keeps the flag at 1 only while this form is open.
        oMfmH = 0
    End Sub
    Private Sub frmメール書式_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        oMfmH = 1

        FileLoc1 = My.Application.Info.DirectoryPath & "\help\support\mail_format.rtf"
        RichTextBox1.LoadFile(FileLoc1)

        Dim AppMap As String = My.Application.Info.DirectoryPath & "\www\mail_format.htm"
        WebBrowser1.Navigate(AppMap)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The shared arrays DtF1 and DtF2 are read at indices 1 to 13, and each pair is joined
        ' into one line, so they must be filled before this click.
        fileNo = FreeFile()
        FileOpen(fileNo, My.Application.Info.DirectoryPath & "\temp\MyJ-ばいぶる続編.txt", OpenMode.Output)

        For i = 1 To 13
            Print(fileNo, DtF1(i) & DtF2(i) & vbCrLf)
        Next

        ' Only the primary monitor is measured; for example, 1920 by 1080 is written as "1920 X
        ' 1080".
        value = System.Windows.Forms.SystemInformation.PrimaryMonitorSize
        x = value.Width
        y = value.Height
        Print(fileNo, "画面解像度：" & x.ToString & " X " & y.ToString & vbCrLf)

        Dt0 = System.Windows.Forms.SystemInformation.MenuFont.Size.ToString
        Dt = ""
        ' Only menu font sizes 12, 13 and 16 get a label; any other size leaves Dt empty, so that
        ' line holds just the number.
        If SystemInformation.MenuFont.Size = 12 Then Dt = "標準のﾌｫﾝﾄｻｲｽﾞ："
        If SystemInformation.MenuFont.Size = 13 Then Dt = "大きなﾌｫﾝﾄｻｲｽﾞ："
        If SystemInformation.MenuFont.Size = 16 Then Dt = "特大ﾌｫﾝﾄｻｲｽﾞ："
        Print(fileNo, Dt & Dt0 & vbCrLf)

        ' Dividing the byte count by 1024 twice gives mebibytes, and CInt rounds to a whole
        ' number, so 4,294,967,296 bytes becomes 4096.
        Dt1 = CInt(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024).ToString
        Print(fileNo, "ﾒﾓﾘｰ(1)：" & Dt1 & vbCrLf)

        Dt2 = CInt(My.Computer.Info.AvailableVirtualMemory / 1024 / 1024).ToString
        Print(fileNo, "ﾒﾓﾘｰ(2)：" & Dt2 & vbCrLf)

        ' The file must be closed here before it is reopened for input below.
        FileClose(fileNo)

        ' The list is cleared first so that repeated clicks do not stack reports.
        ListBox1.Items.Clear()
        ListBox1.Items.Add("*******　MyJ-ばいぶる続編.txt ********")
        ListBox1.Items.Add("◎サポート担当者からのお願い")
        ListBox1.Items.Add("★以下、テキスト情報は、迅速・適切な技術サポートの為に不可欠です。")
        ListBox1.Items.Add("★テキスト情報の削除・改竄・変更はお控え下さい。")

        ' Reading the file back puts exactly the lines just written into the list, after the
        ' notice lines.
        fileNo = FreeFile()
        FileOpen(fileNo, My.Application.Info.DirectoryPath & "\temp\MyJ-ばいぶる続編.txt", OpenMode.Input)
        Do Until EOF(fileNo)
            Dt = LineInput(fileNo)
            ListBox1.Items.Add(Dt)
        Loop
        FileClose(fileNo)

        ' Each optional temp file is appended whole, in this fixed order, and skipped without a
        ' message when it is absent.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp\MyAddon.txt") = True Then
            fileNo = FreeFile()
            FileOpen(fileNo, My.Application.Info.DirectoryPath & "\temp\MyAddon.txt", OpenMode.Input)
            Do Until EOF(fileNo)
                Dt = LineInput(fileNo)
                ListBox1.Items.Add(Dt)
            Loop
            FileClose(fileNo)
        End If

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp\MySNK2.txt") = True Then
            fileNo = FreeFile()
            FileOpen(fileNo, My.Application.Info.DirectoryPath & "\temp\MySNK2.txt", OpenMode.Input)
            Do Until EOF(fileNo)
                Dt = LineInput(fileNo)
                ListBox1.Items.Add(Dt)
            Loop
            FileClose(fileNo)
        End If

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp\MyBexp.txt") = True Then
            fileNo = FreeFile()
            FileOpen(fileNo, My.Application.Info.DirectoryPath & "\temp\MyBexp.txt", OpenMode.Input)
            Do Until EOF(fileNo)
                Dt = LineInput(fileNo)
                ListBox1.Items.Add(Dt)
            Loop
            FileClose(fileNo)
        End If

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\temp\MyJbMap.txt") = True Then
            fileNo = FreeFile()
            FileOpen(fileNo, My.Application.Info.DirectoryPath & "\temp\MyJbMap.txt", OpenMode.Input)
            Do Until EOF(fileNo)
                Dt = LineInput(fileNo)
                ListBox1.Items.Add(Dt)
            Loop
            FileClose(fileNo)
        End If

        ' Path strings that are empty are left out of the report.
        If strJB2Path <> "" Then
            Dt = "J-ばいぶるGREEK：" & strJB2Path
            ListBox1.Items.Add(Dt)
        End If

        If strJB3Path <> "" Then
            Dt = "J-ばいぶるHEBREW：" & strJB3Path
            ListBox1.Items.Add(Dt)
        End If

        If strJLxxPath <> "" Then
            Dt = "J-ばいぶるSEPTUAGINTA：" & strJLxxPath
            ListBox1.Items.Add(Dt)
        End If

        ' Only the first line of this ini file in the Windows system folder is used.
        Dim strWindowsSystemDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
        f = strWindowsSystemDirectory & "\OdaDicPath.ini"
        If My.Computer.FileSystem.FileExists(f) = True Then
            fileNo = FreeFile()
            FileOpen(fileNo, f, OpenMode.Input)
            Data = LineInput(fileNo)
            FileClose(fileNo)
            Dt = "織田昭辞書：" & Data
            ListBox1.Items.Add(Dt)
        End If

        fileNo = FreeFile()
        ' Output mode overwrites any earlier report of the same name on the desktop.
        FileOpen(fileNo, My.Computer.FileSystem.SpecialDirectories.Desktop & "\MyJ-ばいぶる続編.txt", OpenMode.Output)

        ' ListBox items are zero-based, so index i - 1 walks them from the first to the last.
        For i = 1 To ListBox1.Items.Count
            Dt = ListBox1.Items.Item(i - 1)
            Print(fileNo, Dt & vbCrLf)
        Next

        FileClose(fileNo)

        MsgBox("ﾃﾞｽｸﾄｯﾌﾟに、電子ﾒｰﾙ添付用のﾌｧｲﾙを作成しました。" & vbCrLf & "ﾌｧｲﾙ名：MyJ-ばいぶる続編.txt", MsgBoxStyle.Information)

    End Sub

End Class
