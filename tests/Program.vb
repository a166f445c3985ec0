Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its own start does (the main form from My.Forms, loaded from the
''' folder that holds the data files), on one UI thread that every test runs its steps on.
''' Message boxes are answered from Answers (OK when empty) and their texts kept in Msgs.
''' </summary>
Public Module Program
    Public Msgs As New List(Of String)
    Public Answers As New Queue(Of DialogResult)
    Public Main As frmMain
    Private Invoker As Form
    Private Answerer As System.Threading.Timer
    Private Answering As Integer

    ''' <summary>Runs a step on the program's UI thread, the program started.</summary>
    Public Sub UI(ByVal Stp As Action)
        Start()
        Stuck = Nothing
        Dim Err As Exception = Nothing
        Dim Done As New ManualResetEvent(False)
        Invoker.BeginInvoke(New MethodInvoker(Sub()
                                                  Try
                                                      Stp()
                                                  Catch ex As Exception
                                                      Err = ex
                                                  Finally
                                                      Done.Set()
                                                  End Try
                                              End Sub))
        If Not Done.WaitOne(60000) Then
            ' A modal form nobody answers: cancel every modal form until the step comes back.
            Stuck = ""
            Done.WaitOne(30000)
            Throw New TimeoutException("The step was left waiting on a modal form:" & Stuck)
        End If
        If Err IsNot Nothing Then Throw New Exception(Err.Message, Err)
    End Sub

    ''' <summary>Raises a control's event On&lt;Ev&gt; as the UI does (Leave, Enter, CellClick, KeyDown...).</summary>
    Public Sub Fire(ByVal c As Object, ByVal Ev As String, Optional ByVal e As EventArgs = Nothing)
        c.GetType().GetMethod("On" & Ev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Types into a box as the user does: the text, then leaving the box.</summary>
    Public Sub Typ(ByVal Box As Control, ByVal Text As String)
        Box.Text = Text
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' 新規 (No to a save prompt), then 基本条件 typed: the deck's length and width (m), and its
    ''' rows and columns of piles. Every screen opens on its first page, as a test before may have
    ''' left another page shown.
    ''' </summary>
    Public Sub NewProject(ByVal Length As String, ByVal Width As String, ByVal Rows As String, ByVal Columns As String)
        For Each t In Main.Tab_gm
            t.SelectedIndex = 0
        Next t
        Answers.Clear()
        Answers.Enqueue(DialogResult.No)
        Main.MenuItem_New.PerformClick()
        Answers.Clear()
        Typ(Main.Txt_gm0001, Length)
        Typ(Main.Txt_gm0002, Width)
        Typ(Main.Txt_gm0010, Rows)
        Typ(Main.Txt_gm0011, Columns)
    End Sub

    ''' <summary>Lets pending window messages run (e.g. a modeless form's Load).</summary>
    Public Sub Pump()
        Application.DoEvents()
    End Sub

    ''' <summary>Gives the result of a step run on the UI thread.</summary>
    Public Function UI(Of T)(ByVal Stp As Func(Of T)) As T
        Dim Res As T
        UI(Sub() Res = Stp())
        Return Res
    End Function

    Private Sub Start()
        SyncLock Msgs
            If Invoker IsNot Nothing Then Exit Sub
            Dim Ready As New ManualResetEvent(False)
            Dim Th As New Thread(Sub()
                                     Invoker = New Form
                                     Dim h = Invoker.Handle
                                     Answerer = New System.Threading.Timer(AddressOf Answer, Nothing, 50, 50)
                                     Ready.Set()
                                     Application.Run()
                                 End Sub)
            Th.SetApartmentState(ApartmentState.STA)
            Th.IsBackground = True
            Th.Start()
            Ready.WaitOne()
            Invoker.Invoke(New MethodInvoker(Sub()
                                                 Directory.SetCurrentDirectory(Path.GetDirectoryName(GetType(frmMain).Assembly.Location))
                                                 Dim MyProject = GetType(frmMain).Assembly.GetType("My.MyProject")
                                                 Dim Forms = MyProject.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
                                                 Main = Forms.GetType().GetProperty("frmMain").GetValue(Forms)
                                                 Main.Show()
                                                 Application.DoEvents()
                                             End Sub))
        End SyncLock
    End Sub

    ''' <summary>Answers the program's message boxes and closes its modal forms that a test names.</summary>
    Public CloseModal As New Queue(Of Action(Of Form))

    Private Stuck As String

    ''' <summary>
    ''' Posts Answer_Forms to the UI thread every 50 ms, one at a time. A posted step also runs in the
    ''' message loop of a modal form, and also while an earlier one waits in a form it opened.
    ''' </summary>
    Private Sub Answer(ByVal State As Object)
        If Interlocked.Exchange(Answering, 1) = 1 Then Exit Sub
        Invoker.BeginInvoke(New MethodInvoker(Sub()
                                                  Answering = 0
                                                  Try
                                                      Answer_Forms()
                                                  Catch ex As Exception
                                                      ' What a test's closing step threw: the test's own asserts tell.
                                                  End Try
                                              End Sub))
    End Sub

    ''' <summary>Answers the modal form on top, the one whose message loop runs.</summary>
    Private Sub Answer_Forms()
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal)
        If f Is Nothing Then
        ElseIf Stuck IsNot Nothing Then
            Stuck &= " " & f.Name & "(" & f.Text & ")"
            f.DialogResult = DialogResult.Cancel
        ElseIf f.GetType().Name = "MessageBoxForm" Then
            Msgs.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
        ElseIf CloseModal.Count > 0 Then
            CloseModal.Dequeue()(f)
        End If
    End Sub
End Module
