Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test code on one UI thread, where the program's forms live, and answers the message boxes
''' the program asks.
''' </summary>
Public Module Ui
    ''' <summary>
    ''' The hidden control whose thread is the UI thread. It is created on the first Run and shared
    ''' by every later call, so all forms the tests open live on that one thread.
    ''' </summary>
    Private mctlInvoker As Control
    ''' <summary>
    ''' Guards the one-time startup so that two threads calling Run at once cannot start two UI
    ''' threads.
    ''' </summary>
    Private ReadOnly mobjLock As New Object
    ''' <summary>
    ''' Locked on itself because Answer runs on test threads while the timer dequeues on the UI
    ''' thread. Answers are used first in, first out.
    ''' </summary>
    Private mqueAnswers As New Collections.Generic.Queue(Of DialogResult)
    ''' <summary>
    ''' Each message box answered, stored as "title: text" in order; tests read it after Run
    ''' returns.
    ''' </summary>
    Public ReadOnly Asked As New Collections.Generic.List(Of String)

    ''' <summary>
    ''' The action runs synchronously on the UI thread through Invoke. An exception is caught there
    ''' and rethrown here, with the original as the inner exception, so a failed assertion fails the
    ''' calling test.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        SyncLock mobjLock
            If mctlInvoker Is Nothing Then
                ' The starting thread waits on this until the control's handle exists, since
                ' Invoke needs it.
                Dim evtReady As New ManualResetEvent(False)
                Dim thdUi As New Thread(Sub()
                                            mctlInvoker = New Control()
                                            mctlInvoker.CreateControl()
                                            ' Ticks every 50 ms on the UI thread. A modal dialog
                                            ' pumps messages on this same thread, so the timer can
                                            ' still answer the dialog while Invoke waits.
                                            Dim tmrAnswer As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                            AddHandler tmrAnswer.Tick, AddressOf AnswerOpenBox
                                            evtReady.Set()
                                            ' A message loop with no main form; IsBackground lets
                                            ' the process exit while it still runs.
                                            Application.Run()
                                        End Sub)
                ' Windows Forms controls and common dialogs need a single-threaded apartment.
                thdUi.SetApartmentState(ApartmentState.STA)
                thdUi.IsBackground = True
                thdUi.Start()
                evtReady.WaitOne()
            End If
        End SyncLock
        Dim exFailed As Exception = Nothing
        mctlInvoker.Invoke(Sub()
                               Try
                                   action()
                               Catch ex As Exception
                                   exFailed = ex
                               End Try
                           End Sub)
        If exFailed IsNot Nothing Then Throw New Exception(exFailed.Message, exFailed)
    End Sub

    ''' <summary>
    ''' The closure variable is set on the UI thread and read here after Invoke has returned.
    ''' </summary>
    Public Function [Get](Of T)(ByVal func As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = func())
        Return result
    End Function

    ''' <summary>The next message boxes are answered with these, in order.</summary>
    Public Sub Answer(ParamArray ByVal results() As DialogResult)
        SyncLock mqueAnswers
            For Each r As DialogResult In results
                mqueAnswers.Enqueue(r)
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Each entry fires at most once and is then removed.
    ''' </summary>
    Private ReadOnly mlstWhenOpen As New Collections.Generic.List(Of KeyValuePair(Of String, Action(Of Form)))

    ''' <summary>Runs the action once a form of that type name is shown (a modal dialog, say).</summary>
    Public Sub WhenOpen(ByVal typeName As String, ByVal action As Action(Of Form))
        SyncLock mlstWhenOpen
            mlstWhenOpen.Add(New KeyValuePair(Of String, Action(Of Form))(typeName, action))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Only one menu can be pending; a second call replaces the first.
    ''' </summary>
    Private mmnuShown As Menu
    Private mactMenuShown As Action

    ''' <summary>Runs the action once the context menu pops up (Mono's popup is modal), then closes it.</summary>
    Public Sub WhenMenuShown(ByVal menu As Menu, ByVal action As Action)
        mmnuShown = menu
        mactMenuShown = action
    End Sub

    ''' <summary>
    ''' Runs on each tick. A pending menu is handled first. Then the first visible form with a
    ''' matching entry gets its action and the tick ends. Otherwise the first visible message box
    ''' gets the next queued answer, or OK when the queue is empty. For example, after Answer(Yes),
    ''' two boxes get Yes and then OK.
    ''' </summary>
    Private Sub AnswerOpenBox(ByVal sender As Object, ByVal e As EventArgs)
        ' A non-Nothing tracker field is taken as the popup being open. Clearing mmnuShown before
        ' the action keeps later ticks from running the action again.
        If mmnuShown IsNot Nothing AndAlso Field(mmnuShown, "tracker") IsNot Nothing Then
            Dim objTracker As Object = Field(mmnuShown, "tracker")
            mmnuShown = Nothing
            mactMenuShown()
            objTracker.GetType().GetMethod("Deactivate", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(objTracker, Nothing)
        End If
        SyncLock mlstWhenOpen
            For Each frm As Form In Application.OpenForms
                ' Matches by simple type name, and only the first registration for that name is
                ' used.
                Dim intAt As Integer = mlstWhenOpen.FindIndex(Function(p) p.Key = frm.GetType().Name)
                ' A hidden form keeps its entry until it is shown.
                If intAt >= 0 AndAlso frm.Visible Then
                    Dim action As Action(Of Form) = mlstWhenOpen(intAt).Value
                    mlstWhenOpen.RemoveAt(intAt)
                    Try
                        action(frm)
                    Catch ex As Exception
                        ' The failure only goes to the error stream; the waiting test sees it only
                        ' through its later assertions.
                        Console.Error.WriteLine("while " & frm.Text & " was open: " & ex.ToString())
                    End Try
                    ' Leaving from inside SyncLock still releases the lock.
                    Exit Sub
                End If
            Next
        End SyncLock
        For Each frm As Form In Application.OpenForms
            If frm.GetType().Name = "MessageBoxForm" AndAlso frm.Visible Then
                SyncLock mqueAnswers
                    Dim r As DialogResult = If(mqueAnswers.Count > 0, mqueAnswers.Dequeue(), DialogResult.OK)
                    ' Field throws MissingFieldException if the box lacks this private field.
                    Asked.Add(frm.Text & ": " & CStr(Field(frm, "msgbox_text")))
                    Console.Error.WriteLine("message box: " & Asked(Asked.Count - 1))
                    ' Setting DialogResult closes the modal box and hands r to the code that
                    ' showed it.
                    frm.DialogResult = r
                End SyncLock
                ' Only one box is answered per tick.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Calls a control's protected On... method, as Windows Forms does on user input.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        ' The overload is chosen by the runtime type of args, so a MouseEventArgs selects an
        ' overload that takes exactly that type.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>Calls one of a form's private members by name.</summary>
    Public Function Invoke(ByVal target As Object, ByVal method As String, ParamArray ByVal args() As Object) As Object
        ' The lookup is by name only, so an overloaded name makes GetMethod throw an ambiguity
        ' error.
        Return target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    ''' <summary>A private field of a dialog, such as the controls of Mono's common dialogs.</summary>
    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        ' Walks up the base types because GetField does not return private fields declared on a
        ' base class.
        Dim t As Type = target.GetType()
        Do Until t Is Nothing
            Dim fld As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If fld IsNot Nothing Then Return fld.GetValue(target)
            t = t.BaseType
        Loop
        Throw New MissingFieldException(target.GetType().Name, name)
    End Function

    ''' <summary>The open form of this type, or Nothing.</summary>
    Public Function OpenForm(Of T As Form)() As T
        ' Returns the first match, which includes forms derived from T. It reads
        ' Application.OpenForms, so tests call it through Get.
        For Each frm As Form In Application.OpenForms
            If TypeOf frm Is T Then Return DirectCast(frm, T)
        Next
        Return Nothing
    End Function
End Module
