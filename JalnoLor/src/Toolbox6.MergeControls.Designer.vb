Partial Class Toolbox6
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboCaptAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents btnCaptH As System.Windows.Forms.Button
    Friend WithEvents txtCaptionW As System.Windows.Forms.TextBox
    Friend WithEvents txtCaptionH As System.Windows.Forms.TextBox
    Friend WithEvents btnCaptW As System.Windows.Forms.Button
    Friend WithEvents gbMergeParagraph As System.Windows.Forms.GroupBox
    Friend WithEvents txtMergeParagraph As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents cboMergeFields As System.Windows.Forms.ComboBox
    Friend WithEvents chkDoNotPrintText As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotPrintImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotPrintShape As System.Windows.Forms.CheckBox
End Class
