' Runs the program as a user starts it (modMain.Main on its own STA thread, shipped database and resources from the
' output folder) and lets a test act inside its message loop, answering message boxes as a user would.
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module AppRun

    Public ReadOnly DataDir As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/TORTAZO/EvtaLia"

    ' Message boxes seen so far in this run (body text), and the answers still to give, in order.
    Public Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of String)

    ' Every run starts the program on this one STA thread: Mono posts the quit message of a message loop without a main
    ' form to the thread that made the first window, so a program started on a later thread would never end.
    Private ReadOnly programs As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim th As New Thread(Sub()
                                 For Each program As Action In programs.GetConsumingEnumerable()
                                     program()
                                 Next
                             End Sub) With {.IsBackground = True}
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        Return th
    End Function

    ''' <summary>Removes the copied database and ini so that Main copies the shipped ones, as on a first start.</summary>
    Public Sub FreshInstall()
        IO.File.Delete(DataDir & "/database/DrPro3Access2003.mdb")
        IO.File.Delete(DataDir & "/EvtaLia.ini")
    End Sub

    ''' <summary>A fresh install whose first-run setup chose single-user mode, written as frmSetModeAccount writes it.</summary>
    Public Sub SingleUserInstall()
        FreshInstall()
        IO.Directory.CreateDirectory(DataDir & "/database")
        IO.File.Copy(AppDomain.CurrentDomain.BaseDirectory & "/database/DrPro3Access2003.mdb", DataDir & "/database/DrPro3Access2003.mdb")
        Dim db As New ControlDB.clsControlDB(IO.Path.GetTempPath())
        Dim sErr As String = ""
        db.SetMDBFile(DataDir & "/database/DrPro3Access2003.mdb")
        db.OpenDB(EvtaLia.modMain.gsPassword, sErr)
        db.UserMode.InsertRecord(True, sErr)
        db.CloseDB()
    End Sub

    ''' <summary>The next message box is answered with the button of this text (OK, Cancel, Yes, No).</summary>
    Public Sub Answer(ParamArray buttons() As String)
        For Each b As String In buttons
            answers.Enqueue(b)
        Next
    End Sub

    ''' <summary>Pumps the message loop for a while, as a user waits.</summary>
    Public Sub Wait(ms As Integer)
        Dim t As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < t
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Pumps until the condition holds (or fails the test after the timeout).</summary>
    Public Sub WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 20000)
        Dim t As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do Until cond()
            If DateTime.Now > t Then Throw New TimeoutException("condition not met in " & ms & " ms")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Starts the program with modMain.Main; once ready() holds (by default: the main window with its quick-command
    ''' panel is up) runs body inside the message loop, then leaves through File > Exit. Failures come back here.
    ''' </summary>
    Public Sub Run(body As Action, Optional ready As Func(Of Boolean) = Nothing)
        If ready Is Nothing Then ready = Function() EvtaLia.modMain.fmQuickCommand IsNot Nothing AndAlso EvtaLia.modMain.fmQuickCommand.Visible
        Dim failure As Exception = Nothing
        Dim program As New Action(
            Sub()
                Dim started As Boolean = False
                Dim tBody As New Windows.Forms.Timer With {.Interval = 200}
                Dim tBox As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler tBox.Tick, Sub() AnswerBoxes()
                AddHandler tBody.Tick,
                    Sub()
                        If started OrElse Not ready() Then Exit Sub
                        started = True
                        tBody.Stop()
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                        answers.Clear()
                        ' The open windows are closed first, as closing the main window does on Windows (not under Mono),
                        ' so that their Closed handlers clear the program's globals before the next run.
                        For Each c As Form In EvtaLia.modMain.fmMain.MdiChildren
                            c.Close()
                        Next
                        Answer("OK")
                        EvtaLia.modMain.fmMain.mnuItem15.PerformClick()
                    End Sub
                tBox.Start()
                tBody.Start()
                Try
                    EvtaLia.modMain.Main()
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                Finally
                    tBody.Dispose()
                    tBox.Dispose()
                    EvtaLia.modMain._Mutex.ReleaseMutex()
                    ' The program leaves its drawing objects to the finalizer: they are finalized here, while this thread
                    ' waits, and not beside the next run's drawing or after libgdiplus has shut down at exit (Mono crashes
                    ' in GdipDeleteStringFormat then).
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                End Try
            End Sub)
        Shown.Clear()
        answers.Clear()
        Dim ended As New ManualResetEvent(False)
        programs.Add(Sub()
                         program()
                         ended.Set()
                     End Sub)
        If Not ended.WaitOne(180000) Then Throw New TimeoutException("the program did not end")
        If failure IsNot Nothing Then Throw New Exception("in the program: " & failure.ToString(), failure)
    End Sub

    Private Sub AnswerBoxes()
        For Each f As Form In New ArrayList(Application.OpenForms)
            If Not f.GetType().FullName.EndsWith("MessageBoxForm") OrElse f.Tag IsNot Nothing Then Continue For
            f.Tag = "seen"
            Shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            Dim sAnswer As String = If(answers.Count > 0, answers.Dequeue(), "OK")
            For Each c As Control In New ArrayList(f.Controls)
                If TypeOf c Is Button AndAlso c.Text = sAnswer Then
                    CType(c, Button).PerformClick()
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>Presses a toolbar button: its ToolBar raises ButtonClick, as a click on the button does.</summary>
    Public Sub Press(b As ToolBarButton)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.Parent, {New ToolBarButtonClickEventArgs(b)})
    End Sub

    ''' <summary>
    ''' Left-clicks a grid cell at its centre (column -1: the row header) through the grid stand-in's own mouse handling,
    ''' scrolled into view first (check boxes toggle and raise ButtonClicked), and lets the program handle it.
    ''' </summary>
    Public Sub ClickCell(grid As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        Dim f As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim t As Type = GetType(FarPoint.Win.Spread.FpSpread), c As Integer = Math.Max(col, 0)
        t.GetMethod("ScrollIntoView", f).Invoke(grid, New Object() {row, c})
        Dim rc As Rectangle = CType(t.GetMethod("CellRect", f).Invoke(grid, New Object() {row, c}), Rectangle)
        Dim x As Integer = If(col < 0, rc.X - 4, rc.X + rc.Width \ 2)
        t.GetMethod("OnMouseDown", f).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, rc.Y + rc.Height \ 2, 0)})
        Wait(100)
    End Sub

    ''' <summary>Clicks a tree node as a user does: MouseDown, Click and MouseUp at the node.</summary>
    Public Sub ClickNode(n As TreeNode, Optional button As MouseButtons = MouseButtons.Left)
        Dim a As New MouseEventArgs(button, 1, n.Bounds.X + 2, n.Bounds.Y + 2, 0)
        For Each m As String In {"OnMouseDown", "OnClick", "OnMouseUp"}
            GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(n.TreeView, New Object() {a})
        Next
    End Sub

    ''' <summary>The tree node whose tag ends with ":id" of the given kind (Folder, Person, PersonF...), or Nothing.</summary>
    Public Function Node(nodes As TreeNodeCollection, sKind As String, nID As Long) As TreeNode
        For Each n As TreeNode In nodes
            If CStr(n.Tag).StartsWith(sKind) AndAlso CStr(n.Tag).EndsWith(":" & nID) Then Return n
            Dim found As TreeNode = Node(n.Nodes, sKind, nID)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>A recording's MeasMain row as the program's database holds it now.</summary>
    Public Function Recording(nID As Long) As ControlDB.clsMeasMain.tMeasMain
        Dim t() As ControlDB.clsMeasMain.tMeasMain = Nothing
        EvtaLia.modMain.objDB.MeasMain.GetData("WHERE ID = " & nID, t, 0)
        Return t(0)
    End Function

    ''' <summary>The message text the program shows for a key, in the running language.</summary>
    Public Function Msg(sKey As String) As String
        Return EvtaLia.modMain.rm.GetString(sKey)
    End Function

End Module
