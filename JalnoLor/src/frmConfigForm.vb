''' <summary>
''' Configuration form whose two text boxes accept only numeric text: whenever either changes to
''' non-empty text that IsNumeric rejects, its handler overwrites it with a fixed default, which
''' raises TextChanged again and then passes the check.
''' </summary>
Friend Class frmConfigForm
    Public bDirty As Boolean

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Label14_Click(sender As System.Object, e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        If IsNumeric(TextBox1.Text) = True Then

        Else
            ' Empty text is left alone so the box can be cleared before typing; non-empty text
            ' such as "abc" becomes "8.5".
            If Len(TextBox1.Text) > 0 Then
                TextBox1.Text = "8.5"
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        If IsNumeric(TextBox2.Text) = True Then

        Else
            ' Same rule as TextBox1, but the replacement value is "11".
            If Len(TextBox2.Text) > 0 Then
                TextBox2.Text = "11"
            End If
        End If
    End Sub

End Class
