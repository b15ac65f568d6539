Option Strict Off
Option Explicit On
Imports System.Xml

''' <summary>
''' The viewer's reading of a form file: the pages are parsed by a hidden document window
''' (xmlForm.ReadXMLT) and its field, label, line, rectangle and image lists are shown here.
''' </summary>
Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form

    Private oPageReader As xmlForm

    ''' <summary>Reads the form file sFile and shows its first page.</summary>
    Public Sub ReadXMLT(ByVal sFile As String, ByVal bTemplateOnly As Boolean)
        domDoc = New XmlDocument
        domDoc.XmlResolver = Nothing
        domDoc.Load(sFile)
        Dim objNodeTree As XmlNode = domDoc.SelectSingleNode("axml")
        If objNodeTree Is Nothing Then objNodeTree = domDoc.SelectSingleNode("ofml")
        Dim objNodeList As XmlNodeList = objNodeTree.SelectNodes("page")
        Pages = objNodeList.Count
        m_PageNumber = 1
        bLoaded = False
        PictureLoaded = False
        If Pages > 0 Then ReadPageNode(objNodeList(0), bTemplateOnly, "")
        LoadFromStructure(Nothing, "")
    End Sub

    ''' <summary>Takes the elements of one page node into the viewer's lists.</summary>
    Public Sub ReadPageNode(ByVal xPage As XmlNode, ByVal bTemplateOnly As Boolean, ByVal sFile As String)
        If oPageReader Is Nothing Then
            oPageReader = New xmlForm
            oPageReader.OtherForm = True
        End If
        Dim sRoot As String = "axml"
        If Not domDoc Is Nothing AndAlso domDoc.SelectSingleNode("axml") Is Nothing Then sRoot = "ofml"
        oPageReader.ReadXMLT("<" & sRoot & ">" & xPage.OuterXml & "</" & sRoot & ">", bTemplateOnly, False)
        aFillText = OneBased(oPageReader.aFillText)
        aText = OneBased(oPageReader.aText)
        aLine = OneBased(oPageReader.aLine)
        aRect = OneBased(oPageReader.aRect)
        aImage = oPageReader.aImage
        Dim iFonts As Integer = 0
        If Not aFillText Is Nothing Then
            For k As Integer = 0 To UBound(aFillText)
                If aFillText(k).iFontIndex > iFonts Then iFonts = aFillText(k).iFontIndex
            Next
        End If
        ReDim mFont(iFonts)
        For k As Integer = 0 To iFonts
            mFont(k).FontName = Me.Font.Name
            mFont(k).Size = Me.Font.Size
            mFont(k).Style = FontStyle.Regular
            mFont(k).fFont = New Font(mFont(k).FontName, mFont(k).Size, mFont(k).Style)
        Next
        bLoaded = True
    End Sub

    ''' <summary>The reader's lists start at 0; the viewer's drawing leaves index 0 unused.</summary>
    Private Shared Function OneBased(Of T)(ByVal a() As T) As T()
        If a Is Nothing Then Return Nothing
        Dim r(a.Length) As T
        Array.Copy(a, 0, r, 1, a.Length)
        Return r
    End Function

    ''' <summary>
    ''' Draws the page with g; without g the page is repainted (which calls back with its Graphics).
    ''' </summary>
    Public Sub LoadFromStructure(ByVal g As Graphics, ByVal sFile As String)
        If g Is Nothing Then
            Panel1.Invalidate()
            Exit Sub
        End If
        If Not bLoaded Then Exit Sub
        Try
            DrawLabels(g)
            DrawFillTextsNoText(g)
            DrawFillTextsTextOnly(g)
            If Not aFootNote Is Nothing Then DrawFootNotes(g)
        Catch ex As Exception
        End Try
        ' The ink layers are drawn over the fields once painting is done.
        Timer1.Enabled = True
    End Sub

End Class
