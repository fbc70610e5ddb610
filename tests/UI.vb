Imports System.Reflection
Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs each test on the one thread that owns the program's windows, as the program's own UI
''' thread does, and drives those windows: real events, message pumping and message boxes.
''' </summary>
Public Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Closes every window of the program, puts the settings back to their defaults, lets the
    ''' test set its own, and opens the main window as My.Application does.
    ''' </summary>
    Friend ReadOnly Property Forms As Global.TordaLor.My.MyProject.MyForms
        Get
            Return Global.TordaLor.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Settings As Global.TordaLor.My.MySettings
        Get
            Return Global.TordaLor.My.MySettings.Default
        End Get
    End Property

    Friend Function Start(Optional ByVal setup As Action = Nothing) As Global.TordaLor.Main
        For Each p As PropertyInfo In forms.GetType().GetProperties()
            p.SetValue(forms, Nothing)
        Next
        Settings.Reset()
        If setup IsNot Nothing Then setup()
        forms.Main.Show()
        Return forms.Main
    End Function

    ''' <summary>
    ''' Raises a control's real event through its protected On method, as a click or a tick does.
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, Optional ByVal e As EventArgs = Nothing)
        If e Is Nothing Then e = EventArgs.Empty
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Pumps the window messages until the condition holds, for ten seconds at most.
    ''' </summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddSeconds(10)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Answers the next message box with the reply; the function returned waits for it, pumping
    ''' messages, and gives the box's text.
    ''' </summary>
    Public Function Answer(ByVal reply As DialogResult) As Func(Of String)
        Dim text As String = Nothing
        Dim t As New Thread(Sub()
                                Dim until As Date = Date.Now.AddSeconds(10)
                                Do While text Is Nothing AndAlso Date.Now < until
                                    Try
                                        Dim box As Form = Application.OpenForms.Cast(Of Form).ToArray().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                        If box IsNot Nothing Then
                                            box.Invoke(Sub() box.DialogResult = reply)
                                            text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                                        End If
                                    Catch ex As InvalidOperationException
                                    End Try
                                    Thread.Sleep(20)
                                Loop
                            End Sub)
        t.IsBackground = True
        t.Start()
        Return Function()
                   WaitFor(Function() Not t.IsAlive)
                   Return text
               End Function
    End Function

    ''' <summary>
    ''' Writes a file with the given number of bytes, making its folder.
    ''' </summary>
    Public Function Touch(ByVal path As String, Optional ByVal size As Integer = 1) As String
        Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        File.WriteAllBytes(path, New Byte(size - 1) {})
        Return path
    End Function
End Module
