Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's body on one UI thread, with new main and option windows, and answers the
''' dialogs that the program opens: a queued answer takes the top modal window when it fits it;
''' a message box with no answer waiting is recorded in Messages and closed with its first button.
''' </summary>
Friend Module Ui
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of Func(Of Form, Boolean))
    Friend ReadOnly Messages As New List(Of String)
    Private poller As Windows.Forms.Timer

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

    ''' <summary>Runs body on the UI thread with the main window shown, and waits for it.</summary>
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
                         Messages.Clear()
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

    Sub Answer(ByVal ParamArray steps As Func(Of Form, Boolean)())
        For Each s In steps
            answers.Enqueue(s)
        Next
    End Sub

    Private Sub answer(sender As Object, e As EventArgs)
        Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If top Is Nothing Then Return
        If answers.Count > 0 AndAlso answers.Peek()(top) Then
            answers.Dequeue()
        ElseIf top.GetType.Name = "MessageBoxForm" Then
            ClickMessage(Nothing)(top)
        End If
    End Sub

    Private Function field(ByVal owner As Object, ByVal type As Type, ByVal name As String) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Records a message box's text and clicks the button with that caption (or the first).</summary>
    Function ClickMessage(ByVal caption As String) As Func(Of Form, Boolean)
        Return Function(box)
                   If box.GetType.Name <> "MessageBoxForm" Then Return False
                   Messages.Add(CStr(field(box, box.GetType, "msgbox_text")))
                   Dim buttons = box.Controls.OfType(Of Button)
                   buttons.First(Function(b) caption Is Nothing OrElse b.Text = caption).PerformClick()
                   Return True
               End Function
    End Function

    ''' <summary>Types a path into an open or save dialog and accepts it; Nothing cancels any dialog.</summary>
    Function PickFile(ByVal path As String) As Func(Of Form, Boolean)
        Return Function(dialog)
                   If dialog.GetType.Assembly IsNot GetType(Form).Assembly OrElse dialog.GetType.Name = "MessageBoxForm" Then Return False
                   If path Is Nothing Then
                       dialog.Close()
                   Else
                       Dim owner = field(dialog, dialog.GetType, "owner")
                       CType(field(owner, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = path
                       CType(field(owner, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
                   End If
                   Return True
               End Function
    End Function

    ''' <summary>Acts on the option window once it is open as a dialog.</summary>
    Function OnOptions(ByVal act As Action(Of frmOption)) As Func(Of Form, Boolean)
        Return Function(f)
                   If TypeOf f IsNot frmOption Then Return False
                   act(CType(f, frmOption))
                   Return True
               End Function
    End Function

    ''' <summary>A new empty folder for a test's files.</summary>
    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "wfr-test", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
