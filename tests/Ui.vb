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
                     Dim folder As String = IO.Directory.GetCurrentDirectory()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         resetForms()
                         IO.Directory.SetCurrentDirectory(folder)
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the test body did not finish: " & String.Join(" | ", Messages))
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Drops the default form instances, so that the next test starts from new ones.</summary>
    Private Sub resetForms()
        For Each p As PropertyInfo In GetType(SyraTo.My.MyProject.MyForms).GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then
                Dim field As FieldInfo = GetType(SyraTo.My.MyProject.MyForms).GetField("m_" & p.Name)
                If field IsNot Nothing AndAlso field.GetValue(SyraTo.My.MyProject.Forms) IsNot Nothing Then p.SetValue(SyraTo.My.MyProject.Forms, Nothing)
            End If
        Next
        Pump(50)
    End Sub

    ''' <summary>A new folder holding myfiles\known.txt, seen.txt and spelt.txt, and the given files.</summary>
    Public Function NewLibrary(ParamArray files() As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "syrato-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "myfiles"))
        For Each name As String In New String() {"known.txt", "seen.txt", "spelt.txt"}
            IO.File.WriteAllText(IO.Path.Combine(folder, "myfiles", name), "")
        Next
        For k As Integer = 0 To files.Length - 2 Step 2
            IO.File.WriteAllText(IO.Path.Combine(folder, files(k)), files(k + 1))
        Next
        Return folder
    End Function

    ''' <summary>Types text into a box as the keyboard does: each key goes through KeyPress and is entered unless handled.</summary>
    Public Sub Type(ByVal box As TextBoxBase, ByVal text As String)
        Dim onKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each ch As Char In text
            Dim e As New KeyPressEventArgs(ch)
            onKeyPress.Invoke(box, New Object() {e})
            If Not e.Handled Then box.SelectedText = ch
        Next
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
        ' A dialog form may be shown again (file dialogs keep theirs), so it is answered anew then.
        seen.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f) Then
                seen.Add(f)
                RemoveHandler f.VisibleChanged, AddressOf forget
                AddHandler f.VisibleChanged, AddressOf forget
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(f)))
                If answers.Count > 0 Then
                    Try
                        answers.Dequeue()(f)
                    Catch ex As Exception
                        Messages.Add("answer failed: " & ex.Message)
                        f.DialogResult = DialogResult.Cancel
                    End Try
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    ''' <summary>A dialog that closes is answered again when it shows again, even before the next tick.</summary>
    Private Sub forget(ByVal sender As Object, ByVal e As EventArgs)
        If Not CType(sender, Form).Visible Then seen.Remove(CType(sender, Form))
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
