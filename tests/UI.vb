Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs a test's steps as the program's UI thread runs them, and answers the dialogs that the
''' program opens (MsgBox, InputBox, file and folder dialogs are modal forms under Mono).
''' </summary>
Module UI
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Faults As New List(Of String)
    ''' <summary>The message of each dialog answered in the last Run, in order.</summary>
    Friend ReadOnly Seen As New List(Of String)

    ''' <summary>
    ''' Runs body on a thread of its own, so that My.Forms makes fresh forms for each test; the
    ''' forms are closed after it. Fails on an exception, an unanswered dialog or an unused answer.
    ''' </summary>
    Sub Run(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Seen.Clear()
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf Tick
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ExceptionDispatchInfo.Capture(ex)
                                End Try
                                timer.Dispose()
                                For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                    f.Close()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        Dim left = Answers.Count, faulted = String.Join("; ", Faults)
        Answers.Clear()
        Faults.Clear()
        If failure IsNot Nothing Then failure.Throw()
        Assert.Equal("", faulted)
        Assert.Equal(0, left)
    End Sub

    ''' <summary>Queues the answers to the next dialogs, in the order they open.</summary>
    Sub Answer(ParamArray steps() As Action(Of Form))
        For Each s In steps
            Answers.Enqueue(s)
        Next
    End Sub

    ''' <summary>Clicks the dialog's button with this text ("OK", "Yes", "No", "Open").</summary>
    Function Click(text As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Function

    ''' <summary>Types the answer into an InputBox and clicks OK.</summary>
    Function Type(text As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of TextBox).First().Text = text
                   Click("OK")(f)
               End Sub
    End Function

    ''' <summary>Reads the open InputBox's given text into the list, then types the answer.</summary>
    Function Type(text As String, seen As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   seen.Add(f.Controls.OfType(Of TextBox).First().Text)
                   Type(text)(f)
               End Sub
    End Function

    ''' <summary>Raises a control's event as Windows Forms does, through its protected On... method.</summary>
    Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
        If dialog Is Nothing Then Return
        Try
            Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Seen.Add(If(message IsNot Nothing, message.GetValue(dialog), dialog.Controls.OfType(Of Label).FirstOrDefault()?.Text))
            If Answers.Count = 0 Then Throw New Exception("unanswered dialog " & Seen.Last())
            Answers.Dequeue()(dialog)
        Catch ex As Exception
            Faults.Add(ex.Message)
            dialog.Close()
        End Try
    End Sub
End Module
