''' <summary>
''' Shows a page in an embedded browser and closes on either menu choice: one stores the page's HTML
''' in ABC.MDIForm.MapHTML, the other clears that property.
''' </summary>
Friend Class frmWebBrowser

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub UseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseToolStripMenuItem.Click
        ' The HTML is read here, before Close, while the browser control still holds the page.
        ABC.MDIForm.MapHTML = WebBrowser1.DocumentText
        Me.Close()
    End Sub

    Private Sub DiscardMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiscardMapToolStripMenuItem.Click
        ' An empty string replaces any map kept earlier.
        ABC.MDIForm.MapHTML = ""
        Me.Close()
    End Sub
End Class
