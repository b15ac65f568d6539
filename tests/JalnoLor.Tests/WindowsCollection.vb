Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' The window tests share the SDK's forms, settings and language, so they run one at a time in this collection;
''' a window left waiting for an answer is closed for them.
''' </summary>
<CollectionDefinition("JalnoLor windows")>
Public Class WindowsCollection
    Implements ICollectionFixture(Of UnansweredWindows)
End Class

''' <summary>
''' Closes (answering Cancel) a modal window, such as a MsgBox a test reached without answering it, that has waited
''' 20 seconds, so a broken job fails its test instead of blocking the run; its caption goes to the error output.
''' </summary>
Public Class UnansweredWindows

    Public Sub New()
        Dim watch As New Thread(Sub()
                                    Dim seen As New Dictionary(Of Form, DateTime)
                                    Do
                                        Thread.Sleep(1000)
                                        Dim open() As Form
                                        Try
                                            open = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToArray()
                                        Catch ex As Exception
                                            Continue Do
                                        End Try
                                        For Each f As Form In seen.Keys.Except(open).ToList()
                                            seen.Remove(f)
                                        Next
                                        For Each f As Form In open
                                            If Not seen.ContainsKey(f) Then
                                                seen(f) = DateTime.Now
                                            ElseIf DateTime.Now - seen(f) > TimeSpan.FromSeconds(20) Then
                                                Console.Error.WriteLine("closed a window no test answered: " & f.Text)
                                                Dim box As Form = f
                                                Try
                                                    box.BeginInvoke(New MethodInvoker(Sub() box.DialogResult = DialogResult.Cancel))
                                                Catch ex As Exception
                                                End Try
                                                seen(f) = DateTime.Now
                                            End If
                                        Next
                                    Loop
                                End Sub)
        watch.IsBackground = True
        watch.Start()
    End Sub

End Class
