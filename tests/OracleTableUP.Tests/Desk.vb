' Drives the program inside the test process as a user would. ResetAll restores the database
' through the repository's stubs script, copies the settings XML back from a kept .orig, deletes
' the log folder and renews the module-level globals, and a test then calls Open. Keys reach the
' form through Control.OnKeyDown and OnKeyUp called by reflection, so their handlers run
' synchronously, and a modal dialog they open blocks that call until DialogScript answers it from
' a timer ticking inside the dialog's message loop. Setting, LogLines and Query read back what the
' program left, and parallel runs are off because all this state is process-wide.
Imports System.Reflection
Imports Oracle.DataAccess.Client

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program as a user does: a fresh stand-in database and settings, the main window, keys and dialogs.</summary>
Public Module Desk

    ''' <summary>
    ''' Every path here is built from the test binary's folder, which also holds the program's exe
    ''' and its INI and LOG folders.
    ''' </summary>
    Public ReadOnly Folder As String = Application.StartupPath

    ''' <summary>
    ''' "__Internal" binds to a symbol exported by the running Mono runtime itself, so this call
    ''' only resolves when the tests run under Mono.
    ''' </summary>
    <Runtime.InteropServices.DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(argc As Integer, argv() As String) As Integer
    End Function

    ''' <summary>
    ''' The program runs unattended when its process has any argument, and the console runner's
    ''' process has some: the program is to see the start that a user makes, with none.
    ''' </summary>
    Private Sub StartedWithoutArguments()
        ' Replacing the runtime's argument list with just the program path leaves Command() with
        ' nothing after it, and the assertion checks that the replacement took.
        mono_runtime_set_main_args(1, {Path.Combine(Folder, "OracleTableUP.exe")})
        Assert.Equal("", Command())
    End Sub
    Private ReadOnly SettingsFile As String = Path.Combine(Folder, "INI", "初期設定.xml")
    Private ReadOnly LogFolder As String = Path.Combine(Folder, "LOG")

    ''' <summary>
    ''' Walks up from Folder to the first ancestor that holds a stubs directory; with none, Parent
    ''' becomes Nothing above the root and the next FullName access throws.
    ''' </summary>
    Private Function RepoRoot() As String
        Dim dir = New DirectoryInfo(Folder)
        While Not Directory.Exists(Path.Combine(dir.FullName, "stubs"))
            dir = dir.Parent
        End While
        Return dir.FullName
    End Function

    ''' <summary>The stand-in database as it stands before the upgrade, the shipped settings and no log.</summary>
    Public Sub ResetAll()
        ' This comes first, so anything the program reads at start-up, in any later Open, sees no
        ' arguments.
        StartedWithoutArguments()
        ' ToList takes a copy because closing a form removes it from OpenForms during the loop.
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
        ' A closed window's FormClosed runs from the message loop: let it run before the state is renewed.
        Dim until = Date.Now.AddSeconds(10)
        ' After ten seconds the reset goes on even if some window is still open.
        While Application.OpenForms.Count > 0 AndAlso Date.Now < until
            Application.DoEvents()
        End While
        ' The script gets the single argument reset, and any non-zero exit code fails the test
        ' before the settings are touched.
        Using p = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(RepoRoot(), "stubs", "db", "mate-db.sh") & """ reset") With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
        ' The first reset keeps the shipped settings as .orig and every reset copies them back, so
        ' values written by SetSetting or by the program on close never reach the next test.
        If Not File.Exists(SettingsFile & ".orig") Then File.Copy(SettingsFile, SettingsFile & ".orig")
        File.Copy(SettingsFile & ".orig", SettingsFile, True)
        If Directory.Exists(LogFolder) Then Directory.Delete(LogFolder, True)
        NewProcessState()
    End Sub

    ''' <summary>What a new start of the program has: closing the main window sets these to Nothing.</summary>
    Public Sub NewProcessState()
        ' Fresh objects let a second Open in the same test behave like a new start after the
        ' earlier window cleared them.
        gobjCommDB = New clsCommDB.mclsCommDB
        gobjTANTO = New clsTANTO.mclsTANTO
        gobjPassWord = New cls共通.mFrmPassWord
        mcmdMate = New OracleCommand
        mtrnOracle = Nothing
        drdMate = Nothing
    End Sub

    ''' <summary>
    ''' The name must be a direct child of the root: for a missing name Element returns Nothing and
    ''' the assignment throws. The whole file is rewritten on each call.
    ''' </summary>
    Public Sub SetSetting(name As String, value As String)
        Dim xml = XDocument.Load(SettingsFile)
        xml.Root.Element(name).Value = value
        xml.Save(SettingsFile)
    End Sub

    ''' <summary>
    ''' Loads the file afresh on every call, so it returns what the program saved when its window
    ''' closed.
    ''' </summary>
    Public Function Setting(name As String) As String
        Return XDocument.Load(SettingsFile).Root.Element(name).Value
    End Function

    ''' <summary>Shows the main window and waits until its Shown handler has run.</summary>
    Public Function Open() As mFrmOracleTableUP
        ' Show returns at once; pumping messages lets Shown fire, and any dialog the Shown handler
        ' opens runs inside this loop, where a DialogScript made before Open can answer it.
        Dim form As New mFrmOracleTableUP()
        Dim shown = False
        AddHandler form.Shown, Sub() shown = True
        form.Show()
        Dim until = Date.Now.AddSeconds(60)
        While Not shown AndAlso Date.Now < until
            Application.DoEvents()
        End While
        Assert.True(shown, "the main window was not shown")
        Return form
    End Function

    Public Sub Press(form As Form, key As Keys)
        ' Calling the protected OnKeyDown raises the form's KeyDown handlers directly, without
        ' focus or the message queue; when a handler opens a modal dialog, this call returns only
        ' after the dialog closes.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {New KeyEventArgs(key)})
    End Sub

    Public Sub Release(form As Form, key As Keys)
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Shift held, a key pressed, Shift released.</summary>
    Public Sub PressShifted(form As Form, key As Keys)
        ' ShiftKey with the Shift modifier is the key-down a real Shift press produces, so the
        ' shifted state is in place before the key itself arrives.
        Press(form, Keys.ShiftKey Or Keys.Shift)
        Press(form, key Or Keys.Shift)
        ' A shifted key may close the window, and then no release is sent to it.
        If Not form.IsDisposed Then Release(form, Keys.ShiftKey)
    End Sub

    Public Function KeyText(form As mFrmOracleTableUP, number As Integer) As String
        ' Single fails the test when CntFP has no such button or several; CRLF becomes a space, so
        ' a caption of F1, a line break and 終了 compares as "F1 終了".
        Return form.CntFP.Controls.Find("btnF" & number, False).Single().Text.Replace(vbCrLf, " ")
    End Function

    Public Function LabelText(form As Form, name As String) As String
        Return form.Controls.Find(name, True).Single().Text
    End Function

    ''' <summary>Calls one of the form's own members.</summary>
    Public Function CallForm(form As mFrmOracleTableUP, name As String, ParamArray args() As Object) As Object
        ' Searches public and non-public instance methods by name, so an overloaded name throws
        ' AmbiguousMatchException; the result comes back boxed, such as a step's Boolean.
        Return GetType(mFrmOracleTableUP).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(form, args)
    End Function

    ''' <summary>
    ''' Recurses only into Panel children and keeps labels whose text is a status word, with ＯＫ and
    ''' ＮＧ in full-width letters; a label with any other text is left out.
    ''' </summary>
    Public Function StatusLabels(parent As Control) As List(Of Label)
        Dim labels = parent.Controls.OfType(Of Label)().ToList()
        For Each panel In parent.Controls.OfType(Of Panel)()
            labels.AddRange(StatusLabels(panel))
        Next
        Return labels.Where(Function(l) {"Pass", "ＯＫ", "ＮＧ", "Work", "Working", "Creating", "Inserting"}.Contains(l.Text)).ToList()
    End Function

    Public Function LogLines() As String()
        If Not Directory.Exists(LogFolder) Then Return {}
        ' Joins the lines of every .log file in the order GetFiles lists them, so Last() is the
        ' final line of the last file; with no folder the result is empty.
        Return Directory.GetFiles(LogFolder, "*.log").SelectMany(Function(f) File.ReadAllLines(f)).ToArray()
    End Function

    Public Function Query(sql As String) As Object
        ' Opens a separate connection per call with the string stored under Xmlオラクル; ExecuteScalar
        ' gives the first column of the first row, and an Oracle NUMBER comes back as Decimal,
        ' hence the 1D and 195D the tests compare with.
        Using cnn As New OracleConnection(Setting("Xmlオラクル"))
            cnn.Open()
            Using cmd = cnn.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module

''' <summary>Answers the modal dialogs that a step opens, in order, from a WinForms timer.</summary>
Public Class DialogScript
    Implements IDisposable

    ''' <summary>
    ''' Each step is tried against the open windows and returns True once it has recognised and
    ''' answered one; only then is it dequeued.
    ''' </summary>
    Private ReadOnly mSteps As New Queue(Of Func(Of Form, Boolean))
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread and keeps ticking inside ShowDialog and MessageBox
    ''' loops, which is how a step answers a dialog while the test thread sits in Press.
    ''' </summary>
    Private ReadOnly mTimer As New Timer() With {.Interval = 50}
    Private ReadOnly mStarted As Date = Date.Now
    ''' <summary>The texts of the message boxes answered since the last script began.</summary>
    Public Shared ReadOnly Messages As New List(Of String)

    Public Sub New(ParamArray steps() As Func(Of Form, Boolean))
        ' Messages is shared, so a new script wipes the previous one's texts; the timer starts
        ' here, so steps also catch windows that open later.
        Messages.Clear()
        For Each s In steps
            mSteps.Enqueue(s)
        Next
        AddHandler mTimer.Tick, AddressOf Tick
        mTimer.Start()
    End Sub

    Public ReadOnly Property Done As Boolean
        Get
            Return mSteps.Count = 0
        End Get
    End Property

    Private Sub Tick(sender As Object, e As EventArgs)
        ' Reverse puts the most recently opened visible window first, and only the head step is
        ' tried, so at most one step is consumed per tick.
        Dim forms = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Reverse().ToList()
        If mSteps.Count > 0 AndAlso forms.Any(Function(f) mSteps.Peek()(f)) Then mSteps.Dequeue()
        ' The sixty seconds count from construction, not from the last step; past that, every tick
        ' cancels the front window if it is modal.
        If Date.Now > mStarted.AddSeconds(60) Then
            ' A dialog that nothing answers would hang the test: close it, and Done stays False.
            If forms.Count > 0 AndAlso forms(0).Modal Then forms(0).DialogResult = DialogResult.Cancel
        End If
    End Sub

    Public Shared Function Message(answer As String) As Func(Of Form, Boolean)
        Return Function(f)
                   ' Recognises the message box by its type name, reads its text from the private
                   ' msgbox_text field and clicks the button whose caption is exactly answer;
                   ' First throws when no button has it.
                   If f.GetType().Name <> "MessageBoxForm" Then Return False
                   Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = answer).PerformClick()
                   Return True
               End Function
    End Function

    Public Shared Function Choose(code As Long, Optional seen As Action = Nothing) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is frmMASTER_GET.mfrmMASTER_GET Then Return False
                   ' seen runs before the choice, so it observes the program's state as it was
                   ' when the lookup opened.
                   If seen IsNot Nothing Then seen()
                   Dim list = DirectCast(f.Controls("lstMaster"), ListBox)
                   ' Items begin with the code padded to five digits, so 3 looks for 00003; with
                   ' no match FindIndex gives -1 and the selection is cleared before OK is
                   ' pressed.
                   list.SelectedIndex = list.Items.Cast(Of String)().ToList().FindIndex(Function(s) s.StartsWith(Format(code, "00000")))
                   DirectCast(f.Controls("btnOK"), Button).PerformClick()
                   Return True
               End Function
    End Function

    Public Shared Function CancelLookup() As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is frmMASTER_GET.mfrmMASTER_GET Then Return False
                   DirectCast(f.Controls("btnCancel"), Button).PerformClick()
                   Return True
               End Function
    End Function

    Public Shared Function Password(number As Integer) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is cls共通.mFrmPassWord Then Return False
                   f.Controls("txtPassWord").Text = CStr(number)
                   DirectCast(f.Controls("btnOK"), Button).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Matches any visible window of type T and hands it to action on the UI thread, for windows
    ''' that need more than one button press.
    ''' </summary>
    Public Shared Function OnForm(Of T As Form)(action As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is T Then Return False
                   action(DirectCast(f, T))
                   Return True
               End Function
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Steps still queued when the Using block ends are never answered, and Done stays False.
        mTimer.Stop()
        mTimer.Dispose()
    End Sub
End Class
