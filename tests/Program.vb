Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Mono.Data.Sqlite

' The tests share the program's folder, its data and one UI thread: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own code as its start does: on one UI thread, with the test exe's folder as the program's
''' folder (My.Application.Info.DirectoryPath) on a fresh copy of its data, answering the message boxes it shows.
''' </summary>
Module Program

    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>The texts of the message boxes shown during the test, in order.</summary>
    Public ReadOnly Boxes As New List(Of String)
    ''' <summary>The answer to the next message boxes; None answers No to a yes-or-no box, Cancel to an OK-or-Cancel one, else OK.</summary>
    Public Answer As DialogResult
    ''' <summary>What the user does in the next common dialog (a font dialog, say) before OK; without it, Cancel.</summary>
    Public Choose As Action(Of CommonDialog)

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    ''' <summary>The program's own default instance of its main form.</summary>
    Public ReadOnly Property Main As StartMDI続編
        Get
            Return JB2008Z.My.MyProject.Forms.StartMDI続編
        End Get
    End Property

    ''' <summary>Runs a test on the UI thread on fresh data, and closes every window afterwards.</summary>
    Public Sub OnUI(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             Boxes.Clear() : Answer = DialogResult.None : Choose = Nothing
                             FreshData()
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             For Each form As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                                 form.Close()
                             Next
                             Application.DoEvents()
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Starts the program's main form with F2 of info ID 10 (the trial count) set to count.</summary>
    Public Sub Start(Optional count As String = "1")
        SetInfo(10, count)
        Main.Show()
    End Sub

    ''' <summary>The one open window of type T.</summary>
    Public Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' The window state the program set on a shown form: Mono's WindowState reports the X server's, which stays Normal
    ''' where no window manager runs.
    ''' </summary>
    Public Function Asked(form As Form) As FormWindowState
        Return CType(GetType(Form).GetField("window_state", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), FormWindowState)
    End Function

    ''' <summary>Raises a control's event as the framework does, through its protected On... method.</summary>
    Public Sub Raise(target As Object, onEvent As String, e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Runs a job that ends the program (End) in a child run of this test alone, which prints each message box;
    ''' returns the child's output, and fails when the child did not end.
    ''' </summary>
    Public Function Ends(body As Action, <CallerMemberName> Optional test As String = "") As String
        If Environment.GetEnvironmentVariable("JB2008Z_END") = test Then
            OnUI(body)
            Console.WriteLine("NOT ENDED")
            Environment.Exit(3)
        End If
        Dim child As New ProcessStartInfo("mono", """" & Folder & "JB2008Z.Tests.exe"" -method ""*." & test & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        child.EnvironmentVariables("JB2008Z_END") = test
        Using run As Process = Process.Start(child)
            Dim output As String = run.StandardOutput.ReadToEnd()
            run.WaitForExit()
            Assert.DoesNotContain("NOT ENDED", output)
            Assert.DoesNotContain("Total:", output)
            Return output
        End Using
    End Function

    Public Sub FreshData()
        For Each file As String In Directory.GetFiles(Folder & "appdata", "*", SearchOption.AllDirectories)
            Dim target As String = Folder & file.Substring(Folder.Length + "appdata/".Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            IO.File.Copy(file, target, True)
        Next
        IO.File.WriteAllText(Folder & "files/JB1MePath.ini", Folder & "JB2008")
        Directory.CreateDirectory(Folder & "News")
    End Sub

    Public Function Info(id As Integer) As String
        Using db As SqliteConnection = OpenInfo(), cmd As New SqliteCommand("select F2 From info Where ID = @id", db)
            cmd.Parameters.AddWithValue("@id", id)
            Return CStr(cmd.ExecuteScalar())
        End Using
    End Function

    Public Sub SetInfo(id As Integer, value As String)
        Using db As SqliteConnection = OpenInfo(), cmd As New SqliteCommand("update info Set F2 = @v Where ID = @id", db)
            cmd.Parameters.AddWithValue("@v", value)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function OpenInfo() As SqliteConnection
        Dim db As New SqliteConnection("Data Source=" & Folder & "help/support/JBZinfo.mdb")
        db.Open()
        Return db
    End Function

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf AnswerBoxes
                                timer.Start()
                                For Each item As Action In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Private Sub AnswerBoxes(sender As Object, e As EventArgs)
        Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim owner As Object = form.GetType().GetField("owner", Hidden)?.GetValue(form)
            If TypeOf owner Is CommonDialog AndAlso form.Visible Then
                If Choose IsNot Nothing Then Choose(CType(owner, CommonDialog))
                form.DialogResult = If(Choose Is Nothing, DialogResult.Cancel, DialogResult.OK)
                Choose = Nothing
            End If
            Dim text As FieldInfo = form.GetType().GetField("msgbox_text", Hidden)
            If text Is Nothing Then Continue For
            Boxes.Add(CStr(text.GetValue(form)))
            If Environment.GetEnvironmentVariable("JB2008Z_END") <> "" Then Console.WriteLine("BOX:" & Boxes.Last())
            Dim buttons As MessageBoxButtons = CType(form.GetType().GetField("msgbox_buttons", Hidden).GetValue(form), MessageBoxButtons)
            If Answer <> DialogResult.None Then
                form.DialogResult = Answer
            ElseIf buttons = MessageBoxButtons.YesNo Or buttons = MessageBoxButtons.YesNoCancel Then
                form.DialogResult = DialogResult.No
            ElseIf buttons = MessageBoxButtons.OKCancel Then
                form.DialogResult = DialogResult.Cancel
            Else
                form.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

End Module
