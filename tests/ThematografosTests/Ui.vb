Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form work on one thread, as the program runs on one: the default instances
''' (My.Forms) that the program's code reaches belong to the thread that made them.
''' </summary>
Public Module Ui

    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim NewWorker As New Thread(Sub()
                                        For Each Job In Work.GetConsumingEnumerable()
                                            Job()
                                        Next
                                    End Sub)
        NewWorker.IsBackground = True
        NewWorker.SetApartmentState(ApartmentState.STA)
        NewWorker.Start()
        Return NewWorker
    End Function

    Public Sub Run(ByVal Body As Action)
        Dim Failure As ExceptionDispatchInfo = Nothing
        Using Done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             Body()
                         Catch ex As Exception
                             Failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         Done.Set()
                     End Sub)
            Done.Wait()
        End Using
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>
    ''' A new main window made and shown as the program's start makes it, so its Load has run; the
    ''' one of an earlier test is let go first.
    ''' </summary>
    Public Function NewMainForm() As frmScaleAssistant
        For Each OpenForm As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If OpenForm IsNot Global.Θεματογράφος.My.MyProject.Forms.frmScaleAssistant Then OpenForm.Dispose()
        Next
        Global.Θεματογράφος.My.MyProject.Forms.frmScaleAssistant.CanCloseApplication = True
        Global.Θεματογράφος.My.MyProject.Forms.frmScaleAssistant = Nothing
        Dim MainForm = Global.Θεματογράφος.My.MyProject.Forms.frmScaleAssistant
        MainForm.Show()
        Application.DoEvents()
        Return MainForm
    End Function

    ''' <summary>
    ''' Raises a control's event as the control does, through its protected On… method, so the
    ''' handler that the program joins to that event runs.
    ''' </summary>
    Public Sub Raise(ByVal Target As Control, ByVal OnMethod As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(OnMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {Args.GetType()}, Nothing).Invoke(Target, New Object() {Args})
    End Sub

    ''' <summary>A left click on a row of a list: the row is focused and selected, then the list's MouseClick is raised.</summary>
    Public Sub ClickRow(ByVal List As ListView, ByVal Row As Integer)
        List.Items(Row).Focused = True
        List.Items(Row).Selected = True
        Raise(List, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>Clicks the row of lstScales that shows the scale at the given position of ActiveScales.</summary>
    Public Sub ClickScale(ByVal MainForm As frmScaleAssistant, ByVal Position As Integer)
        For Each Row As ListViewItem In MainForm.lstScales.Items
            If Row.SubItems(0).Text = CStr(MainForm.ActiveScales(Position).InnerCode) Then ClickRow(MainForm.lstScales, Row.Index)
        Next
    End Sub

    ''' <summary>
    ''' Clicks, as a user does, the named button of the next form of that type to open: for the
    ''' windows that the program shows and then waits on.
    ''' </summary>
    Public Sub Answer(Of T As Form)(ByVal ButtonName As String)
        WhenOpen(Function(Window) TypeOf Window Is T,
                 Sub(Window) CType(Window.Controls.Find(ButtonName, True)(0), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Like Answer, for the windows the program waits on, but for every one that opens until the
    ''' returned timer is disposed: Reply answers each window as a user does.
    ''' </summary>
    Public Function Answering(ByVal Reply As Action(Of Form)) As System.Windows.Forms.Timer
        Dim Answerer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Answerer.Tick, Sub()
                                      For Each Window In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Visible).ToList()
                                          Reply(Window)
                                      Next
                                  End Sub
        Answerer.Start()
        Return Answerer
    End Function

    ''' <summary>Once a window that Matches is open and visible, Reply answers it, once.</summary>
    Public Sub WhenOpen(ByVal Matches As Func(Of Form, Boolean), ByVal Reply As Action(Of Form))
        Dim Clicker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Clicker.Tick, Sub()
                                     For Each OpenForm As Form In Application.OpenForms
                                         If OpenForm.Visible AndAlso Matches(OpenForm) Then
                                             Clicker.Stop()
                                             Reply(OpenForm)
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        Clicker.Start()
    End Sub

End Module
