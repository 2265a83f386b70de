Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports Microsoft.VisualBasic.FileIO

''' <summary>The stand-in news and update server (stubs/server) on a free port, serving the current exe as Pro3.exe.</summary>
Public Class StubServer
    Implements IDisposable

    ''' <summary>
    ''' Chosen once for each fixture instance by FreePort. The number goes to the server script on
    ''' its command line, and the news and update tests point WebRequest.DefaultWebProxy at it.
    ''' </summary>
    Public ReadOnly Port As Integer = FreePort()
    ''' <summary>The lines the server logs, one a request.</summary>
    Public ReadOnly Log As New Concurrent.ConcurrentQueue(Of String)
    ''' <summary>
    ''' The python3 server process. It starts in the constructor and Dispose kills it, so the
    ''' fixture owns it for its whole life.
    ''' </summary>
    Private ReadOnly run As Process

    ''' <summary>
    ''' Builds the served folder tree and puts a copy of the running exe in it as Pro3.exe. It then
    ''' starts the server script with the port and the folder as arguments and polls until the port
    ''' accepts connections.
    ''' </summary>
    Public Sub New()
        Dim www As String = Folder & "server/www/"
        ' CreateDirectory creates every missing level and does nothing for levels that already
        ' exist, so a second run in the same folder still works.
        Directory.CreateDirectory(www & "testup/pro3/joz/files")
        ' Overwrite is True, so a later fixture in the same folder replaces the copy the earlier
        ' one left.
        File.Copy(Folder & "JB2008Z.exe", www & "testup/pro3/joz/files/Pro3.exe", True)
        ' Standard error is redirected so the handler below can collect the server's per-request
        ' log lines. Redirection needs UseShellExecute set to False.
        run = Process.Start(New ProcessStartInfo("python3", $"""{Folder}server/server.py"" {Port} ""{www}""") With {.UseShellExecute = False, .RedirectStandardError = True})
        ' When the stream closes, this handler gets e.Data as Nothing, so Log can hold a Nothing
        ' entry. For that reason the update test reads each line with ?..
        AddHandler run.ErrorDataReceived, Sub(sender, e) Log.Enqueue(e.Data)
        ' Without BeginErrorReadLine the ErrorDataReceived handler never runs, because this call
        ' starts the asynchronous reading.
        run.BeginErrorReadLine()
        ' Waits up to 100 tries of 100 ms, about ten seconds, for the server to listen. If it
        ' never does, the loop simply ends and later requests fail in the tests themselves.
        For k As Integer = 1 To 100
            Try
                ' A completed connect shows the server is listening, and the client is closed
                ' straight away.
                Using client As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                ' Only refused or failed connects, which raise SocketException, lead to a retry.
                ' Any other exception leaves the constructor.
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Binding to port 0 makes the OS pick an unused loopback port. The port is read back from
    ''' LocalEndpoint and then released by Stop. NewsAndUpdateWithTheServerDownSayWhy also calls
    ''' this on its own to get a port where nothing listens.
    ''' </summary>
    Public Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    ''' <summary>
    ''' Because the fixture is shared by the class, xUnit calls this once, after every test in
    ''' HelpTests has run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        run.Kill()
    End Sub

End Class

''' <summary>
''' IClassFixture makes xUnit build one StubServer for the class and pass it to each test's
''' constructor call, so all tests here share one server process and one port.
''' </summary>
Public Class HelpTests
    Implements IClassFixture(Of StubServer)

    Private ReadOnly server As StubServer
    ''' <summary>
    ''' Folder ends in a slash, and trimming it gives the base that the expected paths below extend
    ''' with backslash segments.
    ''' </summary>
    Private Shared ReadOnly ProgramFolder As String = Folder.TrimEnd("/"c)

    Public Sub New(server As StubServer)
        Me.server = server
    End Sub

    ''' <summary>
    ''' Records what a WebBrowser is told to open. Mono has no browser engine here: its WebBrowser hands Navigate on to
    ''' a host that does nothing, so the recorder wraps that host and notes each address its navigation goes to.
    ''' </summary>
    Private Class Recorder
        Inherits RealProxy

        ''' <summary>
        ''' The real host or navigation object that every intercepted call is forwarded to.
        ''' </summary>
        Private ReadOnly target As Object
        ''' <summary>
        ''' One list is shared by the host's recorder and by every navigation recorder it creates,
        ''' so one list collects all addresses in order.
        ''' </summary>
        Private ReadOnly opened As List(Of String)

        ''' <summary>
        ''' type is the type the transparent proxy presents. Record passes the field's declared
        ''' type, so SetValue accepts the proxy.
        ''' </summary>
        Public Sub New(type As Type, target As Object, opened As List(Of String))
            MyBase.New(type)
            Me.target = target
            Me.opened = opened
        End Sub

        ''' <summary>
        ''' Reaches the private webHost field on WebBrowserBase by reflection and swaps in a proxy
        ''' over the original host. It returns the list, which then fills as the browser navigates.
        ''' </summary>
        Public Shared Function Record(browser As WebBrowser) As List(Of String)
            Dim host As FieldInfo = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim opened As New List(Of String)
            ' GetTransparentProxy yields an object of host.FieldType, and every call on that
            ' object reaches Invoke below.
            host.SetValue(browser, New Recorder(host.FieldType, host.GetValue(browser), opened).GetTransparentProxy())
            Return opened
        End Function

        ''' <summary>
        ''' Each proxied call arrives here as a message. Go calls whose first argument is a String
        ''' are noted, then the call runs on the real object. The result goes back through a
        ''' ReturnMessage.
        ''' </summary>
        Public Overrides Function Invoke(message As IMessage) As IMessage
            Dim theCall As IMethodCallMessage = CType(message, IMethodCallMessage)
            Dim method As MethodInfo = CType(theCall.MethodBase, MethodInfo)
            ' Only a String first argument is recorded, so Go calls that pass anything else go
            ' through without being noted.
            If method.Name = "Go" AndAlso TypeOf theCall.Args(0) Is String Then opened.Add(CStr(theCall.Args(0)))
            Dim result As Object = method.Invoke(target, theCall.Args)
            ' Without this wrap, a call such as Navigation.Go would reach the real navigation
            ' object directly and the address would never be recorded.
            If method.Name = "get_Navigation" Then result = New Recorder(method.ReturnType, result, opened).GetTransparentProxy()
            Return New ReturnMessage(result, Nothing, 0, theCall.LogicalCallContext, theCall)
        End Function
    End Class

    ''' <summary>
    ''' Walks the tree depth first, putting each node before its descendants. For a root A with
    ''' children B and C, where B has a child D, the order is A, B, D, C; the expected topic list
    ''' below is built in this order.
    ''' </summary>
    Private Shared Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(node) {node}.Concat(AllNodes(node.Nodes)))
    End Function

    <Fact>
    Public Sub ManualOpensExpandedAndEachTopicOpensItsPage()
        OnUI(Sub()
                 Start()
                 Main.マニュアルToolStripMenuItem.PerformClick()
                 Dim manual As frmマニュアル = Open(Of frmマニュアル)()
                 Dim tree As TreeView = manual.TreeView1
                 ' As soon as the manual window opens, the five top-level nodes must already be
                 ' expanded.
                 Assert.True({"R00", "K00", "OP00", "H00", "Appendix"}.All(Function(name) tree.Nodes(name).IsExpanded))
                 ' The recorder goes in only after the window has opened, so only navigation
                 ' caused by the selections below is recorded.
                 Dim opened As List(Of String) = Recorder.Record(manual.WebBrowser1)
                 Dim topics As New List(Of String)
                 ' These four nodes are left out of the walk. AppendixHelp, for one, opens the
                 ' online support window instead, as the next test shows.
                 For Each node As TreeNode In AllNodes(tree.Nodes).Where(Function(n) Not {"Appendix", "AppendixHelp", "CH04-2", "CH04-3"}.Contains(n.Name))
                     tree.SelectedNode = node
                     ' The expected page is the node name in lower case with .htm under
                     ' help\manual\www, except intro, which maps to cover. For example, K00
                     ' becomes ...\help\manual\www\k00.htm.
                     topics.Add(ProgramFolder & "\help\manual\www\" & If(node.Name = "intro", "cover", node.Name.ToLower()) & ".htm")
                 Next
                 ' Comparing whole lists checks the order and that each selection navigated
                 ' exactly once.
                 Assert.Equal(topics, opened)
                 Assert.True(opened.All(Function(page) File.Exists(page)))
             End Sub)
    End Sub

    <Fact>
    Public Sub ManualOnlineQAReplacesItsWindow()
        OnUI(Sub()
                 Start()
                 Main.マニュアルToolStripMenuItem.PerformClick()
                 Dim tree As TreeView = Open(Of frmマニュアル)().TreeView1
                 ' Find with True searches every level, because AppendixHelp is not a top-level
                 ' node.
                 tree.SelectedNode = tree.Nodes.Find("AppendixHelp", True)(0)
                 Dim first As frmオンラインサポート = Open(Of frmオンラインサポート)()
                 ' FileLoc1 is the program's global that names the page the support window shows.
                 Assert.Equal(ProgramFolder & "\www\Jb2008_Z.htm", FileLoc1)
                 ' Selecting another node first means the next AppendixHelp selection is a real
                 ' change, so the selection handler runs a second time.
                 tree.SelectedNode = tree.Nodes("intro")
                 tree.SelectedNode = tree.Nodes.Find("AppendixHelp", True)(0)
                 Assert.True(first.IsDisposed)
                 ' Open uses Single, so this fails unless exactly one replacement window is open.
                 Open(Of frmオンラインサポート)()
             End Sub)
    End Sub

    <Fact>
    Public Sub ChosenFontIsKeptAndUsedByTheNextReader()
        OnUI(Sub()
                 Start()
                 ' AnswerBoxes applies Choose to the font dialog when it appears and then answers
                 ' it OK. Answer OK says yes to the confirmation box.
                 Choose = Sub(dialog) CType(dialog, FontDialog).Font = New Font(FontFamily.GenericSerif, 14, FontStyle.Bold)
                 Answer = DialogResult.OK
                 Main.設定ToolStripMenuItem.PerformClick()
                 ' Single also checks that the confirmation was the only message box shown.
                 Assert.StartsWith("日本語表示フォントを変更しますか？", Boxes.Single())
                 Dim chosen As Font = JpnFont
                 ' Jfont.txt holds the font name, size and style on three lines, with the style
                 ' written as FontStyle.Bold.
                 Assert.Equal({chosen.Name, "14", "FontStyle.Bold"}, File.ReadAllLines(Folder & "files/Jfont.txt"))

                 ' After the main form closes, BookTree starts it again, and the reader opened
                 ' then must carry the chosen font.
                 Main.Close()
                 Dim font As Font = ReadingTests.OpenChapter(ReadingTests.BookTree(), 1, 1).TextBox1.Font
                 ' Comparing as strings means a size of 14 must print as exactly "14".
                 Assert.Equal({chosen.Name, "14", "True"}, {font.Name, font.Size.ToString(), font.Bold.ToString()})
             End Sub)
    End Sub

    <Fact>
    Public Sub CancelledFontChangesNothing()
        OnUI(Sub()
                 Start()
                 Dim before As Font = JpnFont
                 ' Answer stays None, so the yes-or-no confirmation gets No.
                 Main.設定ToolStripMenuItem.PerformClick()
                 Choose = Sub(dialog) CType(dialog, FontDialog).Font = New Font(FontFamily.GenericSerif, 14, FontStyle.Bold)
                 Main.設定ToolStripMenuItem.PerformClick()
                 Assert.Single(Boxes)
                 ' Same checks the reference: the very Font object is kept, not merely an equal
                 ' one.
                 Assert.Same(before, JpnFont)
                 ' The saved font file must still match the copy FreshData placed from appdata.
                 Assert.Equal(File.ReadAllLines(Folder & "appdata/files/Jfont.txt"), File.ReadAllLines(Folder & "files/Jfont.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub MailSupportFileListsTheInfoAndTheOptionalFiles()
        OnUI(Sub()
                 ' The program writes its mail file to the desktop, and that folder may not exist
                 ' on the test machine.
                 Directory.CreateDirectory(SpecialDirectories.Desktop)
                 ' The optional add-on file. Its single line must end up at index 21 of the built
                 ' list.
                 File.WriteAllLines(Folder & "temp/MyAddon.txt", {"アドオン情報"})
                 Start()
                 Main.メールによるサポートの書式ToolStripMenuItem.PerformClick()
                 Dim mail As frmメール書式 = Open(Of frmメール書式)()
                 Assert.StartsWith("旧約続編　メールによるサポートの書式", mail.RichTextBox1.Text)
                 ' Button1 builds the list of info lines and writes both files checked below.
                 mail.Button1.PerformClick()
                 Dim lines As String() = mail.ListBox1.Items.Cast(Of String).ToArray()
                 Assert.Equal("*******　MyJ-ばいぶる続編.txt ********", lines(0))
                 Assert.Equal({"利用者：evnorex", "起動：1"}, {lines(4), lines(13)})
                 Assert.StartsWith("画面解像度：", lines(17))
                 Assert.Equal("アドオン情報", lines(21))
                 ' Skip(4).Take(17) covers list indexes 4 through 20, the info part. The temp file
                 ' must hold exactly those lines, while the desktop file holds the whole list.
                 Assert.Equal(lines.Skip(4).Take(17), File.ReadAllLines(Folder & "temp/MyJ-ばいぶる続編.txt"))
                 Assert.Equal(lines, File.ReadAllLines(SpecialDirectories.Desktop & "/MyJ-ばいぶる続編.txt"))
                 Assert.StartsWith("ﾃﾞｽｸﾄｯﾌﾟに、電子ﾒｰﾙ添付用のﾌｧｲﾙを作成しました。", Boxes.Single())
             End Sub)
    End Sub

    <Fact>
    Public Sub OnlineSupportReplacesItsWindow()
        OnUI(Sub()
                 Start()
                 Main.オンラインサポートToolStripMenuItem.PerformClick()
                 Dim first As frmオンラインサポート = Open(Of frmオンラインサポート)()
                 Assert.Equal(ProgramFolder & "\www\Jb2008_Z.htm", FileLoc1)
                 ' The page named in FileLoc1 must exist under the program folder.
                 Assert.True(File.Exists(FileLoc1))
                 Main.オンラインサポートToolStripMenuItem.PerformClick()
                 ' A second click disposes the first support window, and Open then finds exactly
                 ' one new one.
                 Assert.True(first.IsDisposed)
                 Open(Of frmオンラインサポート)()
             End Sub)
    End Sub

    <Fact>
    Public Sub VersionWindowOpensOnce()
        OnUI(Sub()
                 Start()
                 Main.バージョン情報ToolStripMenuItem.PerformClick()
                 ' Clicking twice must still leave one version window, because Open fails on two.
                 Main.バージョン情報ToolStripMenuItem.PerformClick()
                 ' The label holds three lines joined with CrLf: title, version and user.
                 Assert.Equal("新共同訳　旧約続編" & vbCrLf & "バージョン：1.0.0" & vbCrLf & "利用者：evnorex", Open(Of frmバージョン情報)().Label1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub NewsIsDownloadedAndShown()
        OnUI(Sub()
                 Start()
                 WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", server.Port)
                 Main.最新情報を入手ToolStripMenuItem.PerformClick()
                 ' The downloaded copy under News must match the served file's text exactly.
                 Assert.Equal(File.ReadAllText(Folder & "server/www/bible/JNoZ.htm"), File.ReadAllText(Folder & "News/dlJNoZ.htm"))
                 Assert.Equal("On Line Web Information", Open(Of frm最新情報)().Text)
                 Assert.Equal(ProgramFolder & "\News\dlJNoZ.htm", FileLoc1)
             End Sub)
    End Sub

    <Fact>
    Public Sub UpdateOfTheSameVersionSaysThereIsNone()
        OnUI(Sub()
                 Start()
                 WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", server.Port)
                 Main.自動更新ToolStripMenuItem.PerformClick()
                 ' The served Pro3.exe is a copy of the running exe, so no newer update exists,
                 ' and the only box says there is none.
                 Assert.Equal({"ﾈｯﾄ上に[旧約続編]の更新ﾌｧｲﾙはありません。"}, Boxes)
                 ' After the check, Pro3.exe is present in the program folder.
                 Assert.True(File.Exists(Folder & "Pro3.exe"))
                 ' The update comes through a TLS tunnel to update.example, not as a plain request.
                 Assert.True(Threading.SpinWait.SpinUntil(Function() server.Log.Any(Function(line) line?.Contains("""CONNECT update.example:443 ")), 5000))
             End Sub)
    End Sub

    <Fact>
    Public Sub NewsAndUpdateWithTheServerDownSayWhy()
        OnUI(Sub()
                 Start()
                 ' Nothing listens on this fresh port, so both requests fail when they connect.
                 WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", StubServer.FreePort())
                 Main.最新情報を入手ToolStripMenuItem.PerformClick()
                 Main.自動更新ToolStripMenuItem.PerformClick()
                 ' One message box for each failed action, two in all.
                 Assert.Equal(2, Boxes.Count)
                 ' A failed news download must not leave a news window open.
                 Assert.Empty(Application.OpenForms.OfType(Of frm最新情報))
             End Sub)
    End Sub

End Class

''' <summary>Without the server fixture: a child run that ends must leave no server holding its output open.</summary>
Public Class QuitTests

    <Fact>
    Public Sub QuitInTheReadMenuAsksFirst()
        OnUI(Sub()
                 Start()
                 Main.終了ToolStripMenuItem1.PerformClick()
                 ' With Answer None, the yes-or-no question gets No, which keeps the program
                 ' running.
                 Assert.Equal({"続編を終了しますか？"}, Boxes)
                 Assert.True(Main.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub QuitEnds()
        ' Ends runs this body in a child process of this test alone, because End would otherwise
        ' stop the whole test run. The child prints each box with a BOX: prefix.
        Dim output As String = Ends(Sub()
                                        Start()
                                        Main.終了ToolStripMenuItem.PerformClick()
                                    End Sub)
        ' Quitting from this menu must end without showing any message box.
        Assert.DoesNotContain("BOX:", output)
    End Sub

End Class
