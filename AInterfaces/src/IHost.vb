' Declares what a host form offers to scripts: messages and refresh, form-level validation and
' lock state, element properties addressed by an Integer index, database access, picklist
' building, batch values and keyboard focus. IScript.Initialize receives an implementation of it,
' so script code reaches the form only through these members. Data passes as raw SQL strings,
' DataRow objects or DataTable objects.
Imports System.Runtime.InteropServices
Imports System.Drawing

Public Interface IHost

    '-----------------------------------------------------------------
    'args and methods
    '-----------------------------------------------------------------
    'custom
    Sub ShowMessage(ByVal Message As String)
    'common 
    Sub ClearG()
    Sub RefreshForm()

    '-----------------------------------------------------------------
    'element properties
    '-----------------------------------------------------------------
    'form
    Property ValidationMessage() As String
    ''' <summary>
    ''' Valid is an Integer, not a Boolean, so the implementing form decides which values it takes.
    ''' </summary>
    Property Valid() As Integer
    Property FormLocked() As Boolean

    'array properties                                                                         Type     Set Fields         Set Variables
    Default Property E(ByVal i As Integer) As Object
    ''' <summary>
    ''' The indexed properties take an Integer index whose base and range this contract does not
    ''' fix, so callers must use indexes the implementing form accepts.
    ''' </summary>
    Property ECode(ByVal i As Integer) As String            'String   X    X
    Property G(ByVal i As Integer) As String                'string             X                     X
    Property ES(ByVal i As Integer) As String               'string             X
    Property EBackColor(ByVal i As Integer) As Color        'color    X         X
    Property EForeColor(ByVal i As Integer) As Color        'color             X
    Property ERequired(ByVal i As Integer) As Boolean       'boolean           X
    Property ELocked(ByVal i As Integer) As Boolean         'boolean           X
    Property EValidationMessage(ByVal i As Integer) As String
    Property CaptionColor(ByVal i As Integer) As Color
    Property CaptionText(ByVal i As Integer) As String
    Property PicklistName(ByVal i As Integer) As String     ' *Dropdown and PickList

    '-----------------------------------------------------------------
    'objects
    '-----------------------------------------------------------------
    'data
    Property AccessTable() As DataTable

    '-----------------------------------------------------------------
    'methods
    '-----------------------------------------------------------------
    'database
    Function InsertRow(ByVal rRow As DataRow) As Integer
    Function GetDataTable(ByVal sSQL As String) As DataTable
    ''' <summary>
    ''' The key column and the table are passed by name and the result is an Integer, so this fits
    ''' only tables with integer keys.
    ''' </summary>
    Function GetLastPrimaryKeyValue(ByVal sPK As String, ByVal sTable As String) As Integer
    Function InsertData(ByVal sSQL As String) As Integer
    Function UpdateRow(ByVal rRow As DataRow) As Integer
    Function UpdateData(ByVal sSQL As String) As Integer

    'element
    Sub LockElement(ByVal idx As Integer)

    'picklist
    Sub ConnectToAccess(ByVal sDBPath As String)
    ''' <summary>
    ''' Picklists can be built three ways: from a file name, from a DataTable already in hand, or
    ''' from SQL text.
    ''' </summary>
    Sub CreateXMLPicklist(ByVal sFileName As String)
    Sub CreatePicklist(ByVal Pickname As String, ByVal data As DataTable)
    Sub CreatePicklistWithQuery(ByVal Pickname As String, ByVal sSQL As String)

    'database
    Sub DisconnectFromDatabase()
    ''' <summary>
    ''' sConn defaults to an empty string, so ConnectToSQL can be called with no argument.
    ''' </summary>
    Sub ConnectToSQL(Optional ByVal sConn As String = "")
    ''' <summary>
    ''' SelectRow and NewRow return DataRow objects, the same type UpdateRow and InsertRow accept,
    ''' so a row can be fetched or created, changed, then written back.
    ''' </summary>
    Function SelectRow(ByVal sTableName As String, ByVal sPKName As String, ByVal iPK As Integer) As DataRow
    Function NewRow(ByVal sTableName As String) As DataRow

    '-----------------------------------------------------------------
    'Properties for Batch Process
    '-----------------------------------------------------------------
    'Processing Variables
    Property I(ByVal index As Integer) As Integer
    Property S(ByVal index As Integer) As Single
    'More Interface
    ReadOnly Property TheForm() As Object
    ''' <summary>
    ''' Both forms are typed as Object, so callers must cast them before using form members.
    ''' </summary>
    ReadOnly Property MainForm() As Object
    'Batch Processing
    Sub SetImage(ByVal index As Integer, ByVal sFilename As String)
    Sub ClearForm(Optional ByVal ReRunLoadScript As Boolean = False)
    Function GetDayOfWeek(ByVal iDay As Integer) As String

    '-----------------------------------------------------------------
    'Add Keyboard interface
    '-----------------------------------------------------------------
    Property KeyboardMode() As Boolean
    Sub ESetFocus(ByVal Index As Integer)

End Interface
