Imports System.Reflection
Imports System.Threading

' All tests share the program's state (CaldaRen, the default form instances), so none run in
' parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one thread with a message loop, as the program runs, and answers the modal
''' dialogs and message boxes that the code under test opens.
''' </summary>
Friend Module Ui
    Private host As Form
    Private WithEvents answerer As Windows.Forms.Timer

    ''' <summary>Texts of the message boxes answered since the last Clear.</summary>
    Friend ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Answers for modal forms other than message boxes, first in first out. Each gets the open
    ''' modal form and returns True once it has answered it.
    ''' </summary>
    Friend ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))

    Friend Sub Run(ByVal work As Action)
        If host Is Nothing Then Start()
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            work()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    Friend Sub Clear()
        Messages.Clear()
        Answers.Clear()
    End Sub

    Private Sub Start()
        ' Mono's file dialogs open in the folder they last showed, kept in ~/.mono/mwf_config; one
        ' since removed (another checkout's) stops them on a message. They start here instead.
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", Environment.CurrentDirectory})
        Dim ready As New ManualResetEventSlim()
        Dim t As New Thread(Sub()
                                host = New Form()
                                Dim h = host.Handle
                                answerer = New Windows.Forms.Timer With {.Interval = 50}
                                answerer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.Wait()
    End Sub

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If Not f.Visible Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                answerer.Stop()
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = DialogResult.OK
                f.Close()
                answerer.Start()
                Return
            End If
            If f.Modal AndAlso Answers.Count > 0 Then
                answerer.Stop()
                If Answers.Peek()(f) Then Answers.Dequeue()
                answerer.Start()
                Return
            End If
        Next
    End Sub
End Module
