' Fills the item list box from the QB_Item picklist held by frmxml, builds an AccountQueryRq
' element, and turns an AccountQueryRs reply into combo-box entries. Account data flows from a
' response string through WalkAccountQueryRs, which hands each AccountRet node to WalkAccountRet,
' which adds one Number:Name line to cboAccount. Selecting a list entry enables BtnSelectedItem.
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports System.Xml

Friend Class frmQBItem


    Private Sub frmQBItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim j As Integer

        'load the form with QBItem entries here

        For j = 0 To UBound(frmxml.allPicklists)
            frmxml.CreateQBItemsPicklist()
            ' Because of Option Compare Text, a picklist named qb_item also matches, and several
            ' picklists with this name all add their entries.
            If (frmxml.allPicklists(j).Name = "QB_Item") Then
                ' Code1 and Displaytext are read as parallel arrays, so Displaytext needs at least
                ' as many entries as Code1; Code1(0) = "100" with Displaytext(0) = "Labor" shows
                ' "100:Labor".
                For i = 0 To UBound(frmxml.allPicklists(j).Code1)
                    LBItems.Items.Add(frmxml.allPicklists(j).Code1(i) & ":" & frmxml.allPicklists(j).Displaytext(i))
                Next
            End If
        Next

        DoAccountQuery()

        DoSalesTaxCodeQuery()

    End Sub

    ''' <summary>
    ''' Returns an element created by doc but not yet attached, so the caller must append it;
    ''' InnerText escapes characters such as &lt; and &amp;.
    ''' </summary>
    Private Function MakeSimpleElem(ByVal doc As XmlDocument, ByVal tagName As String, ByVal tagVal As String) As XmlElement
        Dim elem As XmlElement = doc.CreateElement(tagName)
        elem.InnerText = tagVal
        Return elem
    End Function


    '
    ' Account
    '


    Public Sub DoAccountQuery()

    End Sub

    ''' <summary>
    ''' Adds one AccountQueryRq under parent that asks only for active accounts and limits each
    ''' returned record to the five listed fields, appended in the order written.
    ''' </summary>
    Public Sub BuildAccountQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement)
        Dim qElem As XmlElement = doc.CreateElement("AccountQueryRq")
        parent.AppendChild(qElem)
        qElem.AppendChild(MakeSimpleElem(doc, "ActiveStatus", "ActiveOnly"))
        qElem.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Name"))
        qElem.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FullName"))
        qElem.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AccountType"))
        qElem.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AccountNumber"))
        qElem.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Desc"))
    End Sub

    Public Sub WalkAccountQueryRs(ByVal response As String)
        Dim AccountRetList As XmlNodeList
        Dim AccountRetNode As XmlNode
        Dim respNode As XmlNodeList
        Dim attrs As XmlAttributeCollection
        Dim statusCode As String
        Dim statusSeverity As String
        Dim statusMessage As String

        Dim rspXmlDoc As XmlDocument = New XmlDocument

        rspXmlDoc.LoadXml(response)

        ' Shorthand for rspXmlDoc.getElementsByTagName("AccountQueryRs")
        ' Gets a root node collection for AccountQueryRs
        AccountRetList = rspXmlDoc.GetElementsByTagName("AccountQueryRs")

        ' Make sure its only one response to an AccountQueryRq
        If AccountRetList.Count = 1 Then

            ' Get AccountQueryRs node which contains the statusCode
            ' statusSeverity and statusMessage attributes.
            AccountRetNode = AccountRetList.Item(0)
            ' statusCode decides whether records are read: Convert.ToInt32 throws on non-numeric
            ' text, "0" or "1" proceeds, and "-1" leaves cboAccount unchanged.
            attrs = AccountRetNode.Attributes
            ' All three attributes must exist, because GetNamedItem returns Nothing for a missing
            ' one and the Value access then throws.
            statusCode = attrs.GetNamedItem("statusCode").Value
            statusSeverity = attrs.GetNamedItem("statusSeverity").Value
            statusMessage = attrs.GetNamedItem("statusMessage").Value

            ' Status Code >= 0 are success
            ' Anything else < 0 is an error
            If (Convert.ToInt32(statusCode) >= 0) Then
                ' Get all of the AccountRet nodes within the response
                respNode = AccountRetNode.SelectNodes("//AccountRet")
                ' //AccountRet starts at the document root, so it collects every AccountRet in the
                ' response, not only those beneath AccountRetNode; with one AccountQueryRs these
                ' match.
                For i As Integer = 0 To respNode.Count - 1
                    Dim AccountNode As XmlNode = respNode.Item(i)
                    WalkAccountRet(AccountNode)
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Name and FullName must exist, since their InnerText is read without a check, while
    ''' AccountNumber and Desc are optional.
    ''' </summary>
    Public Sub WalkAccountRet(ByVal AccountRet As XmlNode)

        If AccountRet Is Nothing Then
            Exit Sub
        End If

        Dim AccountNumber As String
        Dim Name As String
        Dim FullName As String
        Dim Desc As String

        ' Get value of Name
        Name = AccountRet.SelectSingleNode("./Name").InnerText

        ' Get value of FullName
        FullName = AccountRet.SelectSingleNode("./FullName").InnerText

        ' Get value of AccountNumber
        If Not AccountRet.SelectSingleNode("./AccountNumber") Is Nothing Then
            AccountNumber = AccountRet.SelectSingleNode("./AccountNumber").InnerText
        End If

        ' Get value of Desc
        If Not AccountRet.SelectSingleNode("./Desc") Is Nothing Then
            Desc = AccountRet.SelectSingleNode("./Desc").InnerText
        End If

        ' A missing AccountNumber stays Nothing and concatenates as empty text, giving
        ' ":Checking"; with number 1000 the entry reads "1000:Checking".
        cboAccount.Items.Add(AccountNumber & ":" & Name)

    End Sub

    '
    'SalesTaxCode
    '

    Public Sub DoSalesTaxCodeQuery()

    End Sub

    Public Sub BuildSalesTaxCodeQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement)
    End Sub

    Public Sub WalkSalesTaxCodeQueryRs(ByVal response As String)
    End Sub

    Public Sub WalkSalesTaxCodeRet(ByVal SalesTaxCodeRet As XmlNode)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub


    Public Sub DoItemServiceAdd(ByVal Name As String, ByVal Desc As String, ByVal Price As String)

    End Sub

    Public Sub BuildItemServiceAddRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal Name As String, ByVal Desc As String, ByVal Price As String)
    End Sub

    Public Sub WalkItemServiceAddRs(ByVal response As String)
    End Sub

    Public Sub WalkItemServiceRet(ByVal ItemServiceRet As XmlNode)
    End Sub


    Public Sub DoItemInventoryAdd(ByVal Name As String, ByVal Desc As String, ByVal Price As String)

    End Sub

    Public Sub BuildItemInventoryAddRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal Name As String, ByVal Desc As String, ByVal Price As String)

    End Sub

    Public Sub WalkItemInventoryAddRs(ByVal response As String)
    End Sub

    Public Sub WalkItemInventoryRet(ByVal ItemInventoryRet As XmlNode)

    End Sub


    Public Sub DoItemNonInventoryAdd(ByVal Name As String, ByVal Desc As String, ByVal Price As String)

    End Sub

    Public Sub BuildItemNonInventoryAddRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal Name As String, ByVal Desc As String, ByVal Price As String)

    End Sub

    Public Sub WalkItemNonInventoryAddRs(ByVal response As String)
    End Sub

    Public Sub WalkItemNonInventoryRet(ByVal ItemNonInventoryRet As XmlNode)
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 with no selection, so the button works only while an item is chosen.
    ''' </summary>
    Private Sub LBItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBItems.SelectedIndexChanged
        If LBItems.SelectedIndex > -1 Then
            BtnSelectedItem.Enabled = True
        Else
            BtnSelectedItem.Enabled = False
        End If
    End Sub

    Private Sub BtnSelectedItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectedItem.Click

    End Sub
End Class
