Option Strict Off
Option Explicit On

''' <summary>
''' Structures and enumerations the main window, the viewer and the tree code share.
''' </summary>
Partial Module ModStructures

    ''' <summary>
    ''' Tag of every node in the case, binder, page, favorite and search trees.
    ''' </summary>
    Public Structure NodeInfo
        Dim PK As String
        Dim NodeType As ClientAssembly.NodeType
        Dim IDType As Integer
        Dim FolderID As String
        Dim sExtra As String
        Dim BlobID As String
        Dim FBPageID As String
        Dim sSQL As String
        Dim FPageTypeID As String
        Dim BPageTypeID As String
        Dim CaseImageIndex As Integer
        Dim AutoAddPage As Boolean
    End Structure

    ''' <summary>
    ''' One pick list. Code1, Code2, Code3 and Displaytext are parallel arrays; Count is set by
    ''' the loader that fills them.
    ''' </summary>
    Public Structure tPicklist
        Dim Name As String
        Dim Count As Integer
        Dim Code1() As String
        Dim Code2() As String
        Dim Code3() As String
        Dim Displaytext() As String
    End Structure

    ''' <summary>
    ''' Tag of a region node in the inspection tree.
    ''' </summary>
    Public Structure tPictureRegion
        Dim oRegionID As String
    End Structure

    ''' <summary>
    ''' The words of one starting letter, kept sorted.
    ''' </summary>
    Public Structure BuildWordlist
        Dim Word() As String
    End Structure

    ''' <summary>
    ''' A font of a form: the Font object and what it was made from.
    ''' </summary>
    Public Structure tFont
        Dim fFont As Font
        Dim FontName As String
        Dim Size As Single
        Dim Style As FontStyle
    End Structure

    ''' <summary>
    ''' A footnote box on a page, tied to the field iIndex.
    ''' </summary>
    Public Structure tFootNote
        Dim x As Single
        Dim y As Single
        Dim w As Single
        Dim h As Single
        Dim iIndex As Integer
        Dim sText As String
        Dim bDeleted As Boolean
    End Structure

    ''' <summary>
    ''' A master box of a form (read and kept by the form code).
    ''' </summary>
    Public Class tMasterBox
    End Class

    ''' <summary>
    ''' The fast-entry ink written into one field.
    ''' </summary>
    Public Structure tFastStrokes
        Dim FillTextIndex As Integer
        Dim FastInk As Microsoft.Ink.Ink
    End Structure

    ''' <summary>
    ''' A shortcut: the alias written, the long text it stands for.
    ''' </summary>
    Public Structure tShortCut
        Dim AliasText As String
        Dim LongText As String
    End Structure

    Public Enum eToolMode
        Design
        Data
    End Enum

    ''' <summary>
    ''' Which master index a form searches (names, businesses, locations, property, vehicles,
    ''' offenses, ICD codes).
    ''' </summary>
    Public Enum IndexMode
        None
        MNI
        MBI
        MLI
        MPI
        MVI
        Offense
        ICD
    End Enum

    ''' <summary>
    ''' Application modes (values of AppMode, see SDKMainForm.SetupForm). Modes 1 and 3 use no
    ''' database.
    ''' </summary>
    Public Enum eAppMode
        amLite = 1
        amTestCenter = 3
        amSigPad = 7
        amPDFConversions = 8
    End Enum

    Public Enum enumAppModes
        modeDeveloper = -1
        modeTesting = 0
    End Enum

    ''' <summary>
    ''' The database modes that also keep the XML data of a page (2 and 5 share the PageType
    ''' updates in SetupForm).
    ''' </summary>
    Public Enum DataAccessMode
        IFPDAMode = 2
        Remote = 5
    End Enum

    Public Class Enums
        Public Enum App_Mode
            Linked_Client = 6
        End Enum
    End Class

End Module
