Imports System.IO

''' <summary>
''' Drives the startup and registration screens on the UI thread and checks what each leaves behind:
''' the start count in Info(10), the collected message texts in Boxes, the main window's state and
''' which forms are open. Start is given the previously stored count: "0" for a fresh install, "1"
''' to "7" for trial starts, "8" once the limit has passed, or "本登録" for a registered user. Actions
''' that end the program run inside Ends, whose output is searched for "BOX:" messages. Registration
''' opens the registration screen from the main menu and is shared by the key, cancel and upgrade
''' tests.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TrialStartReadsTheBooksAndCountsTheStart()
        OnUI(Sub()
                 ' A stored "1" comes back as "2", so each counted trial start adds one.
                 Start("1")
                 Assert.Equal("トビト記", Jbk(1))
                 Assert.Equal("Man", Ebka(15))
                 Assert.Equal("2", Info(10))
             End Sub)
    End Sub

    <Fact>
    Public Sub FreshInstallShowsTheEntryOverTheMinimizedMainWindow()
        OnUI(Sub()
                 ' "0" marks a fresh install, so the entry form is shown with the main menu
                 ' disabled.
                 Start("0")
                 Assert.True(Open(Of frm初期エントリー)().Visible)
                 Assert.False(Main.MenuStrip1.Enabled)
                 Assert.Equal(FormWindowState.Minimized, Asked(Main))
             End Sub)
    End Sub

    <Fact>
    Public Sub BeginningTheTrialWritesTheFirstStartAndEnds()
        ' The click ends the program, so its message is only seen as a "BOX:" line in the captured
        ' output.
        Dim output As String = Ends(Sub()
                                        Start("0")
                                        Open(Of frm初期エントリー)().Button1.PerformClick()
                                    End Sub)
        Assert.Contains("BOX:試用を開始します。" & vbCrLf & "旧約続編を再起動してください。", output)
        ' "0" becomes "1" before the restart request, so the first trial is already counted.
        Assert.Equal("1", Info(10))
    End Sub

    <Fact>
    Public Sub TrialStartShowsItsCountInTheBalloon()
        OnUI(Sub()
                 Start("7")
                 ' The balloon shows the count as read, "7", while "8" is stored for the next
                 ' start.
                 Assert.Equal("[7]回目", Main.NotifyIcon1.BalloonTipText)
                 Assert.Equal("8", Info(10))
                 Assert.True(OppTry)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrialOverOpensTheRegistrationScreenInTheMaximizedWindow()
        OnUI(Sub()
                 Start("8")
                 Assert.Equal({"試用起動が７回を超えました。" & vbCrLf & "旧約続編本登録画面を開きます。"}, Boxes)
                 Assert.False(Main.MenuStrip1.Enabled)
                 Assert.Equal(FormWindowState.Maximized, Asked(Main))
                 Assert.Same(Main, Open(Of frm本登録画面_新規)().MdiParent)
                 ' Once past the limit the count stays at "8" instead of growing.
                 Assert.Equal("8", Info(10))
             End Sub)
    End Sub

    <Fact>
    Public Sub RegisteredUserIsNotCounted()
        OnUI(Sub()
                 SetInfo(1, "山田 花子")
                 Start("本登録")
                 Assert.Equal("本登録", Info(10))
                 Assert.False(Main.本登録ToolStripMenuItem.Enabled)
                 Assert.False(OppTry)
                 Assert.Equal("利用者：山田 花子 [1.0.0]", Main.NotifyIcon1.BalloonTipText)
             End Sub)
    End Sub

    <Fact>
    Public Sub MissingHostStopsTheStart()
        OnUI(Sub()
                 ' The host path file points at the test folder, where the check fails before any
                 ' books are read or the count changes.
                 File.WriteAllText(Folder & "files/JB1MePath.ini", Folder & "files")
                 Jbk(1) = Nothing
                 Start("1")
                 Assert.Equal({"J-ばいぶる2008/2017がインストールされていません。" & vbCrLf & "旧約続編は利用できません。"}, Boxes)
                 Assert.Null(Jbk(1))
                 Assert.Equal("1", Info(10))
             End Sub)
    End Sub

    Private Shared Function Registration() As frm本登録画面_新規
        ' Start is called with no argument here, unlike the tests above.
        Start()
        Main.本登録ToolStripMenuItem.PerformClick()
        Return Open(Of frm本登録画面_新規)()
    End Function

    ''' <summary>
    ''' The JB1 key is judged first, so a bad JB1 gets its own message even when JBZ is empty;
    ''' "99999A" has a shape that passes but is still refused.
    ''' </summary>
    <Theory>
    <InlineData("1234", "", "JB1のキーが正しくありません。")>
    <InlineData("12a45", "", "JB1のキーが正しくありません。")>
    <InlineData("12345", "12345", "JBZのキーが正しくありません。")>
    <InlineData("12345", "1234AB", "JBZのキーが正しくありません。")>
    <InlineData("12345", "99999A", "正しいキーを入力してください。")>
    Public Sub RegistrationRefusesBadKeysAndChangesNothing(jb1 As String, jbz As String, message As String)
        OnUI(Sub()
                 Dim screen As frm本登録画面_新規 = Registration()
                 Assert.Equal("試験 利用者", screen.NameText.Text)
                 screen.JB1Text.Text = jb1
                 screen.JBZText.Text = jbz
                 screen.Button1.PerformClick()
                 Assert.Equal({message}, Boxes)
                 ' The stored values must stay exactly as seeded after a refused key.
                 Assert.Equal({"evnorex", "2", ""}, {Info(1), Info(10), Info(11)})
             End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationCancelEnds()
        Dim output As String = Ends(Sub() Registration().Button3.PerformClick())
        Assert.DoesNotContain("BOX:", output)
    End Sub

    <Fact>
    Public Sub FreeUpgradeWithoutTheCdSendsNoKey()
        OnUI(Sub()
                 Dim screen As frm本登録画面_新規 = Registration()
                 ' A link click is raised through OnLinkClicked because LinkLabel has no
                 ' PerformClick.
                 Raise(screen.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(screen.LinkLabel1.Links(0)))
                 Open(Of frm本登録の方法)().Button1.PerformClick()
                 Open(Of frm無償バージョンアップ)().Button1.PerformClick()
                 Assert.Equal({"JB1st2000対応「旧約続編」のCDが挿入されていません。"}, Boxes)
                 ' With no CD found, neither key box is filled in.
                 Assert.Equal("", screen.JB1Text.Text)
                 Assert.Equal("", screen.JBZText.Text)
             End Sub)
    End Sub

End Class
