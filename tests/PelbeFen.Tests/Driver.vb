Imports Microsoft.Win32

''' <summary>
''' Starts Form1 the way the program does and drives it the way a user does: raises its controls'
''' events, pumps its messages, answers its message boxes and reads what the stand-ins report.
''' </summary>
Public MustInherit Class Driver
    Implements IDisposable

    Protected ReadOnly StubLog As String = Path.GetTempFileName()
    Private ReadOnly choiceBefore As Object = SavedChoice()
    Private ReadOnly forms As New List(Of Form1)

    Protected Sub New()
        Environment.SetEnvironmentVariable("PELBEFEN_STUB_LOG", StubLog)
    End Sub

    ''' <summary>Saves the shutdown choice as the options view does; Nothing removes it.</summary>
    Protected Shared Sub SaveChoice(value As String)
        Dim key = Registry.CurrentUser.CreateSubKey("software\tfs7.5")
        If value Is Nothing Then key.DeleteValue("callntdll", False) Else key.SetValue("callntdll", value)
        key.Close()
    End Sub

    Protected Shared Function SavedChoice() As Object
        Return Registry.GetValue("HKEY_CURRENT_USER\software\tfs7.5", "callntdll", Nothing)
    End Function

    ''' <summary>
    ''' Opens the form that My.Application opens, with the pointer off its controls, says No to the
    ''' old-Windows warning where this kernel's version brings it up, and waits until the slide-down
    ''' and the wobble are over.
    ''' </summary>
    Protected Function Started() As Form1
        Dim application = Global.PelbeFen.My.MyProject.Application
        Dim type = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase)
        type.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(application, Nothing)
        Dim form = CType(type.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(application), Form1)
        forms.Add(form)
        Cursor.Position = Point.Empty
        Answering(DialogResult.No, Sub() form.Show())
        Assert.True(Pump(Function() form.Top = 0))
        Pump(Function() False, 1500)
        Return form
    End Function

    ''' <summary>Raises a control's event, such as Click or MouseEnter, as a user's action does.</summary>
    Protected Shared Sub Raise(target As Control, eventName As String)
        Try
            target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
        Catch e As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(e.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>Pumps messages until the condition holds or the time is up; returns the condition.</summary>
    Protected Shared Function Pump(condition As Func(Of Boolean), Optional milliseconds As Integer = 10000) As Boolean
        Dim limit = Date.Now.AddMilliseconds(milliseconds)
        While Not condition() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function

    ''' <summary>Answers each message box shown during the action; returns their captions.</summary>
    Protected Shared Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) TypeOf f IsNot Form1).ToList()
                                       captions.Add(box.Text)
                                       box.DialogResult = answer
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return captions
    End Function

    ''' <summary>Waits until the stand-ins have written the expected lines, and returns them.</summary>
    Protected Function Reported(lines As Integer) As String()
        Pump(Function() File.ReadAllLines(StubLog).Length >= lines)
        Return File.ReadAllLines(StubLog)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In forms
            If Not form.IsDisposed Then
                Raise(form.Label19, "MouseEnter")
                form.Dispose()
            End If
        Next
        SaveChoice(choiceBefore)
        File.Delete(StubLog)
    End Sub
End Class
