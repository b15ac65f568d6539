<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class xmlForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnSaveReturn = New System.Windows.Forms.Button
        Me.btnCancelReturn = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblWarning = New System.Windows.Forms.Label
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.pnlView = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New Microsoft.Ink.InkPicture
        Me.InputText = New System.Windows.Forms.RichTextBox
        Me.ListBox = New System.Windows.Forms.ListBox
        Me.DownArrow = New System.Windows.Forms.Button
        Me.CameraBox = New System.Windows.Forms.PictureBox
        Me.RecoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlButtons.SuspendLayout()
        Me.pnlView.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.Button1)
        Me.pnlButtons.Controls.Add(Me.btnNew)
        Me.pnlButtons.Controls.Add(Me.btnCancelReturn)
        Me.pnlButtons.Controls.Add(Me.btnSaveReturn)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlButtons.Height = 28
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Visible = False
        '
        'btnSaveReturn
        '
        Me.btnSaveReturn.Location = New System.Drawing.Point(2, 2)
        Me.btnSaveReturn.Name = "btnSaveReturn"
        Me.btnSaveReturn.Size = New System.Drawing.Size(100, 24)
        Me.btnSaveReturn.Text = "Save && Return"
        Me.btnSaveReturn.Visible = False
        '
        'btnCancelReturn
        '
        Me.btnCancelReturn.Location = New System.Drawing.Point(104, 2)
        Me.btnCancelReturn.Name = "btnCancelReturn"
        Me.btnCancelReturn.Size = New System.Drawing.Size(100, 24)
        Me.btnCancelReturn.Text = "Cancel"
        Me.btnCancelReturn.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(206, 2)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(60, 24)
        Me.btnNew.Text = "New"
        Me.btnNew.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(268, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 24)
        Me.Button1.Text = "Done"
        Me.Button1.Visible = False
        '
        'lblWarning
        '
        Me.lblWarning.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWarning.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblWarning.ForeColor = System.Drawing.Color.White
        Me.lblWarning.Height = 60
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarning.Visible = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Name = "VScrollBar1"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBar1.Name = "HScrollBar1"
        '
        'pnlView
        '
        Me.pnlView.BackColor = System.Drawing.Color.DimGray
        Me.pnlView.Controls.Add(Me.Panel2)
        Me.pnlView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlView.Name = "pnlView"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(860, 1110)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.InputText)
        Me.Panel1.Controls.Add(Me.ListBox)
        Me.Panel1.Controls.Add(Me.DownArrow)
        Me.Panel1.Controls.Add(Me.CameraBox)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 1100)
        '
        'InputText
        '
        Me.InputText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InputText.Multiline = False
        Me.InputText.Name = "InputText"
        Me.InputText.Visible = False
        '
        'ListBox
        '
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Visible = False
        '
        'DownArrow
        '
        Me.DownArrow.Name = "DownArrow"
        Me.DownArrow.Size = New System.Drawing.Size(18, 18)
        Me.DownArrow.Tag = -1
        Me.DownArrow.Text = "v"
        Me.DownArrow.Visible = False
        '
        'CameraBox
        '
        Me.CameraBox.Name = "CameraBox"
        Me.CameraBox.Visible = False
        '
        'RecoTimer
        '
        Me.RecoTimer.Interval = 1000
        '
        'xmlForm
        '
        Me.ClientSize = New System.Drawing.Size(900, 700)
        Me.Controls.Add(Me.pnlView)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "xmlForm"
        Me.Text = "xmlForm"
        Me.pnlButtons.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlView.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSaveReturn As System.Windows.Forms.Button
    Friend WithEvents btnCancelReturn As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents pnlView As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As Microsoft.Ink.InkPicture
    Friend WithEvents InputText As System.Windows.Forms.RichTextBox
    Friend WithEvents ListBox As System.Windows.Forms.ListBox
    Friend WithEvents DownArrow As System.Windows.Forms.Button
    Friend WithEvents CameraBox As System.Windows.Forms.PictureBox
    Friend WithEvents RecoTimer As System.Windows.Forms.Timer
End Class
