Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's use of the program on its own STA thread with a timer that answers the program's
''' message boxes and drives its modal dialogs, as a user would.
''' </summary>
Public Module Ui
    Public Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of String)
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly answered As New HashSet(Of Form)

    ''' <summary>The buttons ("Yes", "No") the next message boxes get; "OK" or the first one after.</summary>
    Public Sub Answer(ParamArray buttons As String())
        For Each b In buttons
            answers.Enqueue(b)
        Next
    End Sub

    ''' <summary>Runs the action once the form of that name is shown, in the order they are given.</summary>
    Public Sub OnShown(name As String, action As Action(Of Form))
        steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(name, action))
    End Sub

    Friend ReadOnly Property Forms As ClassicVehicleLogGUI.My.MyProject.MyForms
        Get
            Return ClassicVehicleLogGUI.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Calls one of a form's own event handlers, as its control would.</summary>
    Public Sub Raise(target As Object, handler As String, Optional args As EventArgs = Nothing)
        Dim m = target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            m.Invoke(target, New Object() {target, If(args, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>Lets the program's window messages run until the condition holds.</summary>
    Public Sub Until(condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(30)
        While Not condition()
            If DateTime.Now > deadline Then Throw New TimeoutException("messages: " & String.Join(" | ", Messages))
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public ReadOnly Property Done As Boolean
        Get
            Return steps.Count = 0
        End Get
    End Property

    ''' <summary>Picks a folder in Mono's folder dialog and presses OK, as a user does.</summary>
    Public Sub Choose(dialog As Form, folder As String)
        Dim tree = All(dialog).OfType(Of TreeView)().First()
        tree.GetType().GetProperty("SelectedPath", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(tree, folder)
        All(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
    End Sub

    Public Sub Run(body As Action)
        Messages.Clear()
        answers.Clear()
        steps.Clear()
        answered.Clear()
        stepFailure = Nothing
        Dim failure As Exception = Nothing
        Dim thread As New Thread(
            Sub()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler timer.Tick, AddressOf Tick
                timer.Start()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                End Try
                timer.Stop()
                ' Disposed here, on their own thread: left to the finalizer, Mono's forms fail.
                For Each field In GetType(ClassicVehicleLogGUI.My.MyProject.MyForms).GetFields()
                    Dim f = TryCast(field.GetValue(Forms), Form)
                    If f IsNot Nothing Then f.Dispose()
                Next
                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                    f.Dispose()
                Next
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(120000) Then Throw New TimeoutException("a dialog was left open; messages: " & String.Join(" | ", Messages))
        If stepFailure IsNot Nothing Then ExceptionDispatchInfo.Capture(stepFailure).Throw()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private stepFailure As Exception

    Private Sub RunStep(form As Form, action As Action(Of Form))
        Try
            action(form)
        Catch ex As Exception
            If stepFailure Is Nothing Then stepFailure = ex
            form.Close()
        End Try
    End Sub

    Private Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Private Function MessageText(box As Form) As String
        Dim field = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CStr(field.GetValue(box))
    End Function

    Private Sub Tick(sender As Object, e As EventArgs)
        Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Dim box = open.FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso Not answered.Contains(f))
        If box IsNot Nothing Then
            answered.Add(box)
            Messages.Add(MessageText(box))
            Dim wanted = If(answers.Count > 0, answers.Dequeue(), "OK")
            Dim buttons = box.Controls.OfType(Of Button)().ToList()
            Dim button = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = wanted), buttons.First())
            button.PerformClick()
            Return
        End If
        If steps.Count = 0 OrElse open.Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible) Then Return
        Dim form = open.FirstOrDefault(Function(f) f.Name = steps.Peek().Key)
        ' Posted, not run here: the timer does not tick again while its own handler runs.
        If form IsNot Nothing Then form.BeginInvoke(New Action(Of Form, Action(Of Form))(AddressOf RunStep), form, steps.Dequeue().Value)
    End Sub
End Module
