Option Strict Off
Option Explicit On
Imports System.Xml

''' <summary>
''' What the main window's menus and toolbar reach in the document window: page removal (Tools >
''' Remove Page), script reloading (Script Editor) and running (Macro button), the current field.
''' </summary>
Partial Public Class xmlForm

    ''' <summary>
    ''' Removes page iPage while another page is left; the page before it is shown when it was the
    ''' current one.
    ''' </summary>
    Public Sub RemovePage(ByVal iPage As Integer)
        Dim pg As XmlElement = PageNode(iPage)
        If pg Is Nothing OrElse Pages < 2 Then Exit Sub
        StorePageData()
        pg.ParentNode.RemoveChild(pg)
        If iPage < m_PageNumber OrElse (iPage = m_PageNumber AndAlso m_PageNumber > 1) Then m_PageNumber -= 1
        LoadPage(m_PageNumber)
        bDirty = True
        RefreshForm()
        LoadPageNames()
    End Sub

    ''' <summary>Compiles FormScript again (after editing) and runs its LoadScript.</summary>
    Public Sub ReloadScript()
        LoadScript()
        If m_Script IsNot Nothing Then m_Script.LoadScript()
    End Sub

    ''' <summary>Runs the script's ButtonScript (the toolbar's macro button).</summary>
    Public Sub RunButtonScript()
        If m_Script IsNot Nothing Then m_Script.ButtonScript()
    End Sub

    ''' <summary>The field being filled in (-1 when none).</summary>
    Public ReadOnly Property CurrentIndex() As Integer
        Get
            Return m_CurrentIndex
        End Get
    End Property

End Class
