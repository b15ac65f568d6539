''' <summary>
''' View > Floating Tool Box: shows or hides the form designer's toolbox beside the open form.
''' </summary>
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    Private Sub mnuViewToolBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewToolBox.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml IsNot Nothing AndAlso Not Toolbox6.IsOpen Then
                                    Toolbox6.ShowToolbox(MYfrmxml)
                                Else
                                    Toolbox6.CloseToolbox()
                                End If
                            End Sub)
    End Sub

End Class
