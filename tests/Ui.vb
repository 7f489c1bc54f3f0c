Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs each test body on one thread, as the program runs its forms (My.Forms keeps one set of
''' default instances a thread), and answers the modal windows that the body opens.
''' </summary>
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    ''' <summary>The texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
                                      AddHandler watcher.Tick, AddressOf answerModal
                                      watcher.Start()
                                      For Each job In work.GetConsumingEnumerable()
                                          job()
                                      Next
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Messages.Clear()
                     answers.Clear()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Queues the answer for the next modal window that opens.</summary>
    Public Sub Answer(ByVal act As Action(Of Form))
        answers.Enqueue(act)
    End Sub

    ''' <summary>Answers the next message box with this result.</summary>
    Public Sub Reply(ByVal result As DialogResult)
        Answer(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Answers the next file dialog as a user does: types the path and presses its open button.</summary>
    Public Sub ChooseFile(ByVal dialog As FileDialog, ByVal path As String)
        Answer(Sub(f)
                   Dim t As Type = GetType(FileDialog)
                   Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                   CType(t.GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = path
                   CType(t.GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
               End Sub)
    End Sub

    ''' <summary>Answers the next folder dialog with this folder.</summary>
    Public Sub ChooseFolder(ByVal dialog As FolderBrowserDialog, ByVal path As String)
        dialog.SelectedPath = path
        Answer(Sub(f) f.DialogResult = DialogResult.OK)
    End Sub

    Private Sub answerModal(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f) Then
                seen.Add(f)
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(f)))
                If answers.Count > 0 Then
                    answers.Dequeue()(f)
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    ''' <summary>Lets the forms run (timers, events) for this long.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Lets the forms run until the condition holds, at most ten seconds.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(10)
        While Not condition() AndAlso DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condition()
    End Function
End Module
