Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's body on one UI thread, with new main and option windows, and answers the
''' dialogs that the program opens: a queued reply takes the top modal window when it fits it; a
''' message box with no reply waiting is recorded in Messages and closed with its first button.
''' </summary>
Friend Module Ui
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of Reply)
    Private pending As Boolean
    Private poller As Windows.Forms.Timer
    Friend ReadOnly Messages As New List(Of String)

    Sub New()
        Dim worker As New Thread(Sub()
                                     For Each job In jobs.GetConsumingEnumerable()
                                         job()
                                     Next
                                 End Sub) With {.IsBackground = True}
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
    End Sub

    Friend ReadOnly Property Main As frmMain
        Get
            Return Global.AdvWordFindReplacePro6.My.MyProject.Forms.frmMain
        End Get
    End Property

    Friend ReadOnly Property Options As frmOption
        Get
            Return Global.AdvWordFindReplacePro6.My.MyProject.Forms.frmOption
        End Get
    End Property

    ''' <summary>Runs body on the UI thread with a new main window shown, and waits for it.</summary>
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        jobs.Add(Sub()
                     Try
                         If poller Is Nothing Then
                             poller = New Windows.Forms.Timer With {.Interval = 50}
                             AddHandler poller.Tick, AddressOf answer
                             poller.Start()
                         End If
                         Global.AdvWordFindReplacePro6.My.MyProject.Forms.frmOption = Nothing
                         Global.AdvWordFindReplacePro6.My.MyProject.Forms.frmMain = Nothing
                         answers.Clear()
                         pending = False
                         Messages.Clear()
                         frmOption.sameFolder = False
                         Main.Show()
                         body()
                         Assert.Empty(answers)
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        Assert.True(done.Wait(60000), "the UI thread did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Queues replies to the dialogs that will open, in order.</summary>
    Sub Answer(ByVal ParamArray replies As Reply())
        For Each r In replies
            answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>
    ''' A fitting reply runs from the message loop rather than inside the timer, so that a dialog
    ''' that it opens is answered in turn.
    ''' </summary>
    Private Sub answer(sender As Object, e As EventArgs)
        Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If pending OrElse top Is Nothing Then Return
        Dim reply As Reply
        If answers.Count > 0 AndAlso answers.Peek().Fits(top) Then
            reply = answers.Dequeue()
        ElseIf isMessage(top) Then
            reply = ClickMessage(Nothing)
        Else
            Return
        End If
        pending = True
        top.BeginInvoke(Sub()
                            pending = False
                            reply.Act(top)
                        End Sub)
    End Sub

    Private Function isMessage(ByVal f As Form) As Boolean
        Return f.GetType.Name = "MessageBoxForm"
    End Function

    Private Function field(ByVal owner As Object, ByVal type As Type, ByVal name As String) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Records a message box's text and clicks the button with that caption (or the first).</summary>
    Function ClickMessage(ByVal caption As String) As Reply
        Return New Reply(AddressOf isMessage,
                         Sub(box)
                             Messages.Add(CStr(field(box, box.GetType, "msgbox_text")))
                             box.Controls.OfType(Of Button).First(Function(b) caption Is Nothing OrElse b.Text = caption).PerformClick()
                         End Sub)
    End Function

    ''' <summary>Types a path into an open or save dialog and accepts it; Nothing cancels any dialog.</summary>
    Function PickFile(ByVal path As String) As Reply
        Return New Reply(Function(f) f.GetType.Assembly Is GetType(Form).Assembly AndAlso Not isMessage(f),
                         Sub(dialog)
                             If path Is Nothing Then
                                 dialog.Close()
                                 Return
                             End If
                             Dim owner = field(dialog, dialog.GetType, "owner")
                             CType(field(owner, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = path
                             CType(field(owner, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
                         End Sub)
    End Function

    ''' <summary>Acts on the option window once it is open as a dialog.</summary>
    Function OnOptions(ByVal act As Action(Of frmOption)) As Reply
        Return New Reply(Function(f) TypeOf f Is frmOption, Sub(f) act(CType(f, frmOption)))
    End Function

    Friend Class Reply
        Friend ReadOnly Fits As Func(Of Form, Boolean)
        Friend ReadOnly Act As Action(Of Form)

        Sub New(ByVal fits As Func(Of Form, Boolean), ByVal act As Action(Of Form))
            Me.Fits = fits
            Me.Act = act
        End Sub
    End Class

    ''' <summary>A new folder holding empty files of these names (a name may hold a subfolder).</summary>
    Function NewFolder(ByVal ParamArray names As String()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "wfr-test", Guid.NewGuid.ToString("N"))
        For Each name In names
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(folder, name)))
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>The names of the listed files, in list order.</summary>
    Function Listed() As String()
        Return Main.lstFiles.Items.Cast(Of String).Select(Function(f) Path.GetFileName(f)).ToArray
    End Function
End Module
