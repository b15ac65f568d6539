Option Compare Text

Partial Class SDKMainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        bEnableEvents = False
        ExpandBoxColor = Color.LightPink
        AfterColonColor = Color.Black
        PrintHasMorePages = False
        m_InkMode = Nothing
        lastnode = New TreeNode()
        oLastNameWordlist = New Microsoft.Ink.WordList()
        oFirstNameWordlist = New Microsoft.Ink.WordList()
        oStreetNameWordlist = New Microsoft.Ink.WordList()
        cColor = New Color(15) {}
        BottomRightToolButtonEnabled = True
        sCopy = New String(5) {}
        frmPhrase = New frmPhrases()
        ForceClose = False
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AddPageMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents AddPageTemplate As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AddAttachmentTemplate As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cboTables As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddAllColumns As System.Windows.Forms.Button
    Friend WithEvents cmdAddTable As System.Windows.Forms.Button
    Friend WithEvents contextmnuPageBuilder As System.Windows.Forms.ContextMenu
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mmnu1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu2 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu3 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu4 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu5 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu6 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu7 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu8 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu9 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu10 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu11 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu12 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu13 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu14 As System.Windows.Forms.MenuItem
    Friend WithEvents mmnu15 As System.Windows.Forms.MenuItem
    Public WithEvents mnu1 As System.Windows.Forms.MenuItem
    Public WithEvents mnu2 As System.Windows.Forms.MenuItem
    Public WithEvents mnu3 As System.Windows.Forms.MenuItem
    Public WithEvents mnu4 As System.Windows.Forms.MenuItem
    Public WithEvents mnu5 As System.Windows.Forms.MenuItem
    Public WithEvents mnu6 As System.Windows.Forms.MenuItem
    Public WithEvents mnu7 As System.Windows.Forms.MenuItem
    Public WithEvents mnu8 As System.Windows.Forms.MenuItem
    Public WithEvents mnu9 As System.Windows.Forms.MenuItem
    Public WithEvents mnu10 As System.Windows.Forms.MenuItem
    Public WithEvents mnu11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectMyPhotos As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDisableGestures As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOutlookSearch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSendAllAaPDFPaskage As System.Windows.Forms.MenuItem
    Friend WithEvents lblTimer As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents mnuShowTimer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddNewTemplateToOpenForm As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboPageNmber As System.Windows.Forms.ComboBox
    Friend WithEvents mnuResizeImages As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowFolderSearch As System.Windows.Forms.MenuItem
    Friend WithEvents PatientFolderWatcher As System.IO.FileSystemWatcher
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents mnuIncludeSubdirectories As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateListOfFolders As System.Windows.Forms.MenuItem

End Class
