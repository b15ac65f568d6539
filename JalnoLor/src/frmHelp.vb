' A help window whose load handler stores a target in the first link of most link labels: web
' pages as bare host-and-path strings, and two manual files built from the executable's folder.
' Each click handler reads that stored LinkData, marks the link visited and passes the string to
' Process.Start. Load must run before any click, since the handlers only read what Load wrote.
' Failures are caught per handler and shown in a message box, so nothing propagates out of a
' click.
Option Compare Text
Option Explicit On

Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The web targets carry no scheme and are passed unchanged to Process.Start by the
        ' matching click handler, so a change here changes what that link opens.
        LinkLabel13.Links(0).LinkData = "www.penforms.example/forms.html"
        LinkLabel1.Links(0).LinkData = "www.penforms.example/designertutorial.html"
        LinkLabel2.Links(0).LinkData = "www.penforms.example/fillertutorial.html"
        LinkLabel3.Links(0).LinkData = "www.penforms.example/designerupdate.html"
        LinkLabel4.Links(0).LinkData = "www.penforms.example/fillerupgrade.html"
        LinkLabel5.Links(0).LinkData = "www.penforms.example/printconverterupgrade.html"
        LinkLabel6.Links(0).LinkData = "www.penforms.example/cart.html"

        Dim Str As String
        Dim Filename As String
        ' Manuals are looked up in the folder of the running executable, so they must be installed
        ' beside it. For example, C:\Apps\JalnoLor\app.exe gives C:\Apps\JalnoLor\JalnoLor Form
        ' Designer User Manual V2.pdf.
        Str = System.Windows.Forms.Application.ExecutablePath
        ' GetDirectoryName drops the file name and returns the folder without a trailing
        ' separator, so the file names below start with a backslash; C:\Apps\JalnoLor\app.exe
        ' gives C:\Apps\JalnoLor.
        Str = System.IO.Path.GetDirectoryName(Str)
        Filename = Str + "\JalnoLor Form Designer User Manual V2.pdf"
        ' Only the path is built here; nothing checks that the file exists, so a missing manual
        ' shows up later as the click handler's failure message.
        LinkLabel7.Links(0).LinkData = Filename
        ' This manual is a .doc file, so opening it needs a program associated with that extension
        ' on the machine.
        Filename = Str + "\JalnoLor Form Filler User Manual.doc"
        LinkLabel8.Links(0).LinkData = Filename
        LinkLabel9.Links(0).LinkData = "www.penforms.example/contact.html"
        ' The panel is hidden each time the form loads.
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Every click handler follows the same steps and differs only in its label and failure text,
    ''' so a change to one is usually needed in all of them.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Visited is set before the start attempt, so the link shows as visited even when
            ' Process.Start throws.
            LinkLabel1.Links(0).Visited = True
            ' Process.Start passes the string to the shell, which opens it with the associated
            ' program. Any failure is caught and reported to the user.
            System.Diagnostics.Process.Start(LinkLabel1.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing tutorial")
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            LinkLabel2.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel2.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing tutorial")
        End Try
    End Sub

    ''' <summary>
    ''' The handlers for web pages report a connection problem, while the handlers for local manuals
    ''' report a viewing problem.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            LinkLabel3.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel3.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem connecting to Internet")
        End Try
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Try
            LinkLabel4.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel4.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem connecting to Internet")
        End Try
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Try
            LinkLabel5.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel5.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem connecting to Internet")
        End Try
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Try
            LinkLabel6.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel6.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem connecting to Internet")
        End Try
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Try
            LinkLabel7.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel7.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing help manual")
        End Try
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Try
            LinkLabel8.Links(0).Visited = True
            ' If the .doc file is absent or has no associated program, the exception ends here and
            ' the user sees only the manual message.
            System.Diagnostics.Process.Start(LinkLabel8.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing help manual")
        End Try
    End Sub
    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        Try
            LinkLabel9.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel9.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing help video")
        End Try
    End Sub

    ''' <summary>
    ''' Load assigns no LinkData to LinkLabel10, 11 or 12, so these three handlers start whatever
    ''' their first link already holds.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        Try
            LinkLabel10.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel10.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing tutorial")
        End Try
    End Sub

    Private Sub LinkLabel11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        Try
            LinkLabel11.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel11.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem viewing upgrade matrix")
        End Try
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        Try
            LinkLabel12.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel12.Links(0).LinkData)
        Catch ex As Exception
            MsgBox("Problem connecting to Internet")
        End Try
    End Sub

    ''' <summary>
    ''' The handler draws nothing, so the panel paints only with its default behaviour.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one shows the exception details instead of a fixed sentence.
    ''' </summary>
    Private Sub LinkLabel13_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        Try
            LinkLabel13.Links(0).Visited = True
            System.Diagnostics.Process.Start(LinkLabel13.Links(0).LinkData)
        Catch ex As Exception
            ' The prompt joins the stack trace and the message with " - ", the exclamation style
            ' sets the icon, and the fixed summary text becomes the box title.
            MsgBox(ex.StackTrace + " - " + ex.Message, MsgBoxStyle.Exclamation, "Problem connecting to Internet")
        End Try
    End Sub
End Class
