Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs the tests' WinForms work on one thread, as the program runs on one, and answers the
''' dialogs that the program opens: message boxes are closed and their texts kept, a file dialog
''' is given the file that the test chose. The forms left open are closed after each test.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private WithEvents Answerer As Windows.Forms.Timer
    Private chosenDialog As FileDialog
    Private chosenFile As String
    Public ReadOnly Messages As New List(Of String)

    Sub Run(action As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(Sub()
                                          Answerer = New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                          For Each item In Work.GetConsumingEnumerable()
                                              item()
                                          Next
                                      End Sub) With {.IsBackground = True}
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
            End If
        End SyncLock
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             Messages.Clear()
                             action()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         For Each shown In Application.OpenForms.Cast(Of Form)().ToList()
                             If Not shown.IsDisposed Then shown.Close()
                         Next
                         Pause(100)
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>The next time dialog shows, its file name box gets path and Open is clicked.</summary>
    Sub ChooseFile(dialog As FileDialog, path As String)
        chosenDialog = dialog
        chosenFile = path
    End Sub

    Private Function Field(owner As Object, name As String) As Object
        Return owner.GetType().BaseType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        For Each shown In Application.OpenForms.Cast(Of Form)().ToList()
            If shown.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(shown.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(shown)))
                shown.Close()
            End If
        Next
        Dim dialog = chosenDialog
        If dialog IsNot Nothing AndAlso CType(Field(dialog, "fileNameComboBox"), Control).Visible Then
            chosenDialog = Nothing
            CType(Field(dialog, "fileNameComboBox"), Control).Text = chosenFile
            CType(Field(dialog, "openSaveButton"), Button).PerformClick()
        End If
    End Sub

    ''' <summary>Pumps the program's messages until condition holds; False after ms.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim deadline = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While Date.Now < deadline
        Return False
    End Function

    ''' <summary>A left click on the control, as the mouse sends it.</summary>
    Sub Click(target As Control)
        PostMessage(target.Handle, &H201, 1, 5 << 16 Or 5)
        PostMessage(target.Handle, &H202, 0, 5 << 16 Or 5)
        Pause(200)
    End Sub

    ''' <summary>Presses the left button on the control at (x1, y1) and moves it to (x2, y2).</summary>
    Sub Drag(target As Control, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        PostMessage(target.Handle, &H201, 1, y1 << 16 Or x1)
        PostMessage(target.Handle, &H200, 1, y2 << 16 Or x2)
        PostMessage(target.Handle, &H202, 0, y2 << 16 Or x2)
        Pause(200)
    End Sub

    Sub Pause(ms As Integer)
        WaitFor(Function() False, ms)
    End Sub
End Module
