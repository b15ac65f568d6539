' Keeps one shared Customer record, one shared Invoice record and the allPicklists arrays, and
' moves data between them and the XML request and response messages of an external accounting
' application. Reset routines blank the shared records. SetCustomerData and SetInvoiceData fill
' them one named field at a time. The verify routines pass each field through QBDataFix, QBDate,
' QBAmountFix or QBPriceFix, which keep prompting the user until a value fits. Build routines
' append request elements under a parent element the caller supplies, while Walk and Load routines
' parse a response string, check its statusCode and copy each returned record into Customer or
' into allPicklists. Each reset and parse overwrites the shared records, so callers must read them
' before the next call that touches them. Option Compare Text makes the = and Select Case string
' comparisons in this module case-insensitive.
Option Compare Text

Imports System.Xml

Module QBMod
    ''' <summary>
    ''' One picklist whose Code1, Code2 and Displaytext arrays run in parallel: entry k is the
    ''' triple Code1(k), Code2(k), Displaytext(k), and Count says how many leading slots hold real
    ''' entries. For item lists, LoadItemToPicklist puts a code or name in Code1, a price or rate in
    ''' Code2 and the text to show in Displaytext.
    ''' </summary>
    Public Structure tQBPicklist
        Dim Name As String
        ''' <summary>
        ''' Next free slot in the parallel arrays. LoadItemToPicklist writes at this index and then
        ''' increments it, and WalkItemQueryRs sets it to 0 before a load and trims the arrays to it
        ''' afterwards.
        ''' </summary>
        Dim Count As Integer
        Dim Code1() As String
        Dim Code2() As String
        Dim Code3() As String
        Dim Displaytext() As String
    End Structure

    ''' <summary>
    ''' Outer array of picklists, addressed by the index numbers passed to WalkItemQueryRs and
    ''' LoadItemToPicklist. Those routines only ReDim the inner arrays of the chosen entries, so
    ''' allPicklists must already be dimensioned with those indexes in range before they run.
    ''' </summary>
    Friend allPicklists() As tQBPicklist

    ''' <summary>
    ''' Shared invoice record for the invoice routines here. NewInvoice or NewEstimate reset it,
    ''' SetInvoiceData fills it field by field, InvoiceVerify normalises it in place and
    ''' BuildInvoiceAddRq writes it into a request.
    ''' </summary>
    Public Invoice As ClientAssembly.tInvoice = New ClientAssembly.tInvoice
    ''' <summary>
    ''' Shared customer record. WalkCustomerRet and WalkCustomerRet2 reset it and then overwrite it
    ''' for each CustomerRet, so after a walk over several records it describes only the last one.
    ''' </summary>
    Public Customer As ClientAssembly.tCustomer = New ClientAssembly.tCustomer
    Public Company As ClientAssembly.tCompany
    ''' <summary>
    ''' Blanks the shared Customer before a new record is loaded or entered: the listed text fields
    ''' become empty strings and IsActive becomes True. Both CustomerRet loaders call this first, so
    ''' a field absent from a response keeps these defaults rather than a value left over from an
    ''' earlier customer.
    ''' </summary>
    Sub NewCustomer()
        Customer.ListID = ""
        Customer.Name = ""
        Customer.FullName = ""
        Customer.IsActive = True

        Customer.CompanyName = ""
        Customer.Salutation = ""
        Customer.FirstName = ""
        Customer.MiddleName = ""
        Customer.LastName = ""
        Customer.Phone = ""
        Customer.AltPhone = ""
        Customer.Fax = ""
        Customer.Email = ""
        Customer.Contact = ""
        Customer.AltContact = ""
        Customer.BillAddress1 = ""
        Customer.BillAddress2 = ""
        Customer.BillAddress3 = ""
        Customer.BillAddressCity = ""
        Customer.BillAddressCountry = ""
        Customer.BillAddressNote = ""
        Customer.BillAddressPostalCode = ""
        Customer.BillAddressState = ""
        Customer.ShipAddress1 = ""
        Customer.ShipAddress2 = ""
        Customer.ShipAddress3 = ""
        Customer.ShipAddressCity = ""
        Customer.ShipAddressCountry = ""
        Customer.ShipAddressNote = ""
        Customer.ShipAddressPostalCode = ""
        Customer.ShipAddressState = ""
        Customer.CustomerType = ""
        Customer.SalesRep = ""
        Customer.OpenBalance = ""
        Customer.OpenBalanceDate = ""
        Customer.SalesTaxCode = ""
        Customer.ItemSalesTaxCode = ""
        Customer.ResaleNumber = ""
        Customer.AccountNumber = ""
        Customer.CreditLimit = ""
        Customer.PreferredPaymentMethod = ""
        Customer.CreditCardNumber = ""
        Customer.ExpirationMonth = ""
        Customer.ExpirationYear = ""
        Customer.NameOnCard = ""
        Customer.CreditCardAddress = ""
        Customer.CreditCardPostalCode = ""
        Customer.JobStatus = ""
        Customer.JobStartDate = ""
        Customer.JobProjectedEndDate = ""
        Customer.JobEndDate = ""
        Customer.JobDesc = ""
        Customer.JobType = ""
        Customer.Notes = ""
        Customer.PriceLevel = ""

    End Sub

    Function IsQuickBooksRunning() As Boolean

    End Function
    Function DoCompanyQuery() As Boolean

    End Function

    Sub BuildCompanyQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement)

    End Sub
    Sub WalkCompanyQueryRs(ByVal response As String)

    End Sub
    Sub WalkCompanyRet(ByVal CompanyRet As XmlNode)

    End Sub
    ''' <summary>
    ''' Copies one named value into the matching Customer field, for callers that hold field names
    ''' as strings. The four date fields go through QBDate, so they are stored as yyyy-MM-dd and may
    ''' prompt the user if the text cannot be parsed. IsActive goes through CBool, which accepts
    ''' text such as "True", "false" or "1" and throws on other text. A Field name with no matching
    ''' Case is ignored without error.
    ''' </summary>
    Sub SetCustomerData(ByVal Field As String, ByVal Data As String)
        ' Under Option Compare Text this match ignores case, so "listid" and "LISTID" both select
        ' the ListID branch.
        Select Case Field
            Case "ListID"
                Customer.ListID = Data
            Case "Name"
                Customer.Name = Data
            Case "FullName"
                Customer.FullName = Data
            Case "IsActive"
                Customer.IsActive = CBool(Data)
            Case "CompanyName"
                Customer.CompanyName = Data
            Case "Salutation"
                Customer.Salutation = Data
            Case "FirstName"
                Customer.FirstName = Data
            Case "MiddleName"
                Customer.MiddleName = Data
            Case "LastName"
                Customer.LastName = Data
            Case "Phone"
                Customer.Phone = Data
            Case "AltPhone"
                Customer.AltPhone = Data
            Case "Fax"
                Customer.Fax = Data
            Case "Email"
                Customer.Email = Data
            Case "Contact"
                Customer.Contact = Data
            Case "AltContact"
                Customer.AltContact = Data
            Case "BillAddress1"
                Customer.BillAddress1 = Data
            Case "BillAddress2"
                Customer.BillAddress2 = Data
            Case "BillAddress3"
                Customer.BillAddress3 = Data
            Case "BillAddressCity"
                Customer.BillAddressCity = Data
            Case "BillAddressCountry"
                Customer.BillAddressCountry = Data
            Case "BillAddressNote"
                Customer.BillAddressNote = Data
            Case "BillAddressPostalCode"
                Customer.BillAddressPostalCode = Data
            Case "BillAddressState"
                Customer.BillAddressState = Data
            Case "ShipAddress1"
                Customer.ShipAddress1 = Data
            Case "ShipAddress2"
                Customer.ShipAddress2 = Data
            Case "ShipAddress3"
                Customer.ShipAddress3 = Data
            Case "ShipAddressCity"
                Customer.ShipAddressCity = Data
            Case "ShipAddressCountry"
                Customer.ShipAddressCountry = Data
            Case "ShipAddressNote"
                Customer.ShipAddressNote = Data
            Case "ShipAddressPostalCode"
                Customer.ShipAddressPostalCode = Data
            Case "ShipAddressState"
                Customer.ShipAddressState = Data
            Case "CustomerType"
                Customer.CustomerType = Data
            Case "SalesRep"
                Customer.SalesRep = Data
            Case "OpenBalance"
                Customer.OpenBalance = Data
            Case "OpenBalanceDate"
                ' QBDate returns an empty string for empty input, so a blank date stays blank. For
                ' text that IsDate rejects, it opens an input box and waits for the user.
                Customer.OpenBalanceDate = QBDate(Data)
            Case "SalesTaxCode"
                Customer.SalesTaxCode = Data
            Case "ItemSalesTaxCode"
                Customer.ItemSalesTaxCode = Data
            Case "ResaleNumber"
                Customer.ResaleNumber = Data
            Case "AccountNumber"
                Customer.AccountNumber = Data
            Case "CreditLimit"
                Customer.CreditLimit = Data
            Case "PreferredPaymentMethod"
                Customer.PreferredPaymentMethod = Data
            Case "CreditCardNumber"
                Customer.CreditCardNumber = Data
            Case "ExpirationMonth"
                Customer.ExpirationMonth = Data
            Case "ExpirationYear"
                Customer.ExpirationYear = Data
            Case "NameOnCard"
                Customer.NameOnCard = Data
            Case "CreditCardAddress"
                Customer.CreditCardAddress = Data
            Case "CreditCardPostalCode"
                Customer.CreditCardPostalCode = Data
            Case "JobStatus"
                Customer.JobStatus = Data
            Case "JobStartDate"
                Customer.JobStartDate = QBDate(Data)
            Case "JobProjectedEndDate"
                Customer.JobProjectedEndDate = QBDate(Data)
            Case "JobEndDate"
                Customer.JobEndDate = QBDate(Data)
            Case "JobDesc"
                Customer.JobDesc = Data
            Case "JobType"
                Customer.JobType = Data
            Case "Notes"
                Customer.Notes = Data
            Case "PriceLevel"
                Customer.PriceLevel = Data
        End Select
    End Sub
    ''' <summary>
    ''' Copies one named value into the matching Invoice field, in the same way SetCustomerData does
    ''' for Customer. DueDate and ShipDate are normalised by QBDate on the way in and the three Is
    ''' flags go through CBool. Every other field, InvoiceDate included, is stored as given. Unknown
    ''' field names are ignored.
    ''' </summary>
    Sub SetInvoiceData(ByVal Field As String, ByVal Data As String)
        Select Case Field
            Case "Account"
                Invoice.Account = Data
            Case "BillAddress1"
                Invoice.BillAddress1 = Data
            Case "BillAddress2"
                Invoice.BillAddress2 = Data
            Case "BillAddress3"
                Invoice.BillAddress3 = Data
            Case "BillAddressCity"
                Invoice.BillAddressCity = Data
            Case "BillAddressCountry"
                Invoice.BillAddressCountry = Data
            Case "BillAddressNote"
                Invoice.BillAddressNote = Data
            Case "BillAddressPostalCode"
                Invoice.BillAddressPostalCode = Data
            Case "BillAddressState"
                Invoice.BillAddressState = Data
            Case "Classification"
                Invoice.Classification = Data
            Case "CustomerJob"
                Invoice.CustomerJob = Data
            Case "CustomerMessage"
                Invoice.CustomerMessage = Data
            Case "CustomerSalesTaxCode"
                Invoice.CustomerSalesTaxCode = Data
            Case "DueDate"
                Invoice.DueDate = QBDate(Data)
            Case "FOB"
                Invoice.FOB = Data
            Case "InvoiceDate"
                ' Kept in raw form here, unlike DueDate and ShipDate; InvoiceVerify is where it is
                ' converted by QBDate.
                Invoice.InvoiceDate = Data
            Case "InvoiceNumber"
                Invoice.InvoiceNumber = Data
            Case "IsPending"
                Invoice.IsPending = CBool(Data)
            Case "IsToBeEmailed"
                Invoice.IsToBeEmailed = CBool(Data)
            Case "IsToBePrinted"
                Invoice.IsToBePrinted = CBool(Data)
            Case "PONumber"
                Invoice.PONumber = Data
            Case "SalesRep"
                Invoice.SalesRep = Data
            Case "SalesTax"
                Invoice.SalesTax = Data
            Case "ShipAddress1"
                Invoice.ShipAddress1 = Data
            Case "ShipAddress2"
                Invoice.ShipAddress2 = Data
            Case "ShipAddress3"
                Invoice.ShipAddress3 = Data
            Case "ShipAddressCity"
                Invoice.ShipAddressCity = Data
            Case "ShipAddressCountry"
                Invoice.ShipAddressCountry = Data
            Case "ShipAddressNote"
                Invoice.ShipAddressNote = Data
            Case "ShipAddressPostalCode"
                Invoice.ShipAddressPostalCode = Data
            Case "ShipAddressState"
                Invoice.ShipAddressState = Data
            Case "ShipDate"
                Invoice.ShipDate = QBDate(Data)
            Case "ShipMethod"
                Invoice.ShipMethod = Data
            Case "Template"
                Invoice.Template = Data
            Case "Terms"
                Invoice.Terms = Data
            Case "Payment"
                Invoice.Payment = Data
            Case "Memo"
                Invoice.Memo = Data
        End Select
    End Sub

    ''' <summary>
    ''' Validates a quantity or payment amount. It returns the text unchanged when IsNumeric accepts
    ''' it and it is at most 12 characters long; otherwise it shows the value in an input box and
    ''' checks whatever the user types back. Empty input returns an empty string without a prompt,
    ''' and a box left empty ends the loop. For example, "1500.25" passes at once, while "abc"
    ''' brings up the "is not a valid amount" message.
    ''' </summary>
    Function QBAmountFix(ByVal Data As String) As String

        Dim Reply As String

        Reply = ""
        ' The loop exits either through Exit Do on a valid value or when Data becomes empty; Len
        ' of an empty string or of Nothing is 0.
        Do While Len(Data) > 0
            If IsNumeric(Data) Then
                Reply = Data
                ' The limit counts every character, sign and decimal point included.
                ' "-1234567.891" is exactly 12 characters and passes, while "-12345678.912" has 13
                ' and brings up the "too long" prompt.
                If Len(Data) > 12 Then
                    ' The current text is offered as the default answer, so the user edits it
                    ' instead of retyping it.
                    Data = InputBox(Data & " is too long! Please fix or delete it.", "Invalid amount", Data)
                Else
                    Exit Do
                End If
            Else
                Data = InputBox(Data & " is not a valid amount! Please fix or delete it", "Invalid amount", Data)

            End If
        Loop

        Return Reply

    End Function
    ''' <summary>
    ''' Same loop as QBAmountFix, used for line-item rates, but it allows 13 characters.
    ''' "123456789.123" (13) is returned as is, while "1234567890.123" (14) prompts. The prompt
    ''' title reads "Invalid amount" even though the message says Price.
    ''' </summary>
    Function QBPriceFix(ByVal Data As String) As String

        Dim Reply As String

        Reply = ""
        Do While Len(Data) > 0
            If IsNumeric(Data) Then
                Reply = Data
                If Len(Data) > 13 Then
                    Data = InputBox(Data & " is too long! Please fix or delete it.", "Invalid amount", Data)
                Else
                    Exit Do
                End If
            Else
                Data = InputBox(Data & " is not a valid Price! Please fix or delete it", "Invalid amount", Data)

            End If
        Loop

        Return Reply
    End Function
    ''' <summary>
    ''' Normalises any text that IsDate accepts into yyyy-MM-dd. CDate parses according to the
    ''' current culture, DatePart extracts year, month and day as numbers, and month and day are
    ''' padded to two digits. Empty input returns an empty string without prompting. Text that
    ''' cannot be parsed is shown in an input box until the user supplies a date or clears the box,
    ''' in which case the result is empty.
    ''' </summary>
    Function QBDate(ByVal Data As String) As String
        Dim d As Date
        Dim DayString As String
        Dim MonthString As String
        Dim YearString As String
        Dim DataString As String
        Dim Reply As String

        Reply = ""
        Do While Len(Data) > 0
            If IsDate(Data) Then
                d = CDate(Data)
                ' DatePart returns an Integer, and assigning it to a String uses implicit
                ' conversion, which gives text without leading zeros, such as "3" for month 3.
                YearString = DatePart(DateInterval.Year, d)
                MonthString = DatePart(DateInterval.Month, d)
                DayString = DatePart(DateInterval.Day, d)
                ' Padding turns one-digit parts into two, so month 3 and day 7 become "03" and
                ' "07", while 11 stays "11". The year is used as DatePart returns it.
                If Len(MonthString) = 1 Then MonthString = "0" & MonthString
                If Len(DayString) = 1 Then DayString = "0" & DayString
                ' Hyphen-separated year-month-day, the form BuildInvoiceAddRq writes into its
                ' DueDate, ShipDate and ServiceDate elements.
                DataString = YearString & "-" & MonthString & "-" & DayString
                Reply = DataString
                Exit Do
            Else
                Data = InputBox(Data & " is not a valid date! Please fix or delete it", "Invalid date", Data)

            End If
        Loop

        Return Reply

    End Function
    ''' <summary>
    ''' Resets the shared Invoice for a new document: text fields become empty, the three flags
    ''' become False, and InvoiceLine is replaced by a one-element array. Any exception during the
    ''' reset is caught and discarded, so a failure partway through leaves the later fields
    ''' unchanged.
    ''' </summary>
    Sub NewInvoice()


        Try

            Invoice.Memo = ""
            Invoice.InvoiceID = ""
            Invoice.Payment = ""
            Invoice.Account = ""
            Invoice.BillAddress1 = ""
            Invoice.BillAddress2 = ""
            Invoice.BillAddress3 = ""
            Invoice.BillAddressCity = ""
            Invoice.BillAddressCountry = ""
            Invoice.BillAddressNote = ""
            Invoice.BillAddressPostalCode = ""
            Invoice.BillAddressState = ""
            Invoice.Classification = ""
            Invoice.CustomerJob = ""
            Invoice.CustomerMessage = ""
            Invoice.CustomerSalesTaxCode = ""
            Invoice.DueDate = ""
            Invoice.FOB = ""
            Invoice.InvoiceDate = ""
            ' ReDim without Preserve discards all previous lines and leaves element 0 at its
            ' default. BuildInvoiceAddRq reads lines from index 1 upward, so entered lines belong
            ' above element 0.
            ReDim Invoice.InvoiceLine(0)
            Invoice.InvoiceNumber = ""
            Invoice.IsPending = False
            Invoice.IsToBeEmailed = False
            Invoice.IsToBePrinted = False
            Invoice.PONumber = ""
            Invoice.SalesRep = ""
            Invoice.SalesTax = ""
            Invoice.ShipAddress1 = ""
            Invoice.ShipAddress2 = ""
            Invoice.ShipAddress3 = ""
            Invoice.ShipAddressCity = ""
            Invoice.ShipAddressCountry = ""
            Invoice.ShipAddressNote = ""
            Invoice.ShipAddressPostalCode = ""
            Invoice.ShipAddressState = ""
            Invoice.ShipDate = ""
            Invoice.ShipMethod = ""
            Invoice.Template = ""
            Invoice.Terms = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Performs the same reset as NewInvoice on the same shared Invoice, so an estimate is held in
    ''' the invoice record with identical defaults. Editing one of these two resets without the
    ''' other makes them differ.
    ''' </summary>
    Sub NewEstimate()
        Try

            Invoice.Memo = ""
            Invoice.InvoiceID = ""
            Invoice.Payment = ""
            Invoice.Account = ""
            Invoice.BillAddress1 = ""
            Invoice.BillAddress2 = ""
            Invoice.BillAddress3 = ""
            Invoice.BillAddressCity = ""
            Invoice.BillAddressCountry = ""
            Invoice.BillAddressNote = ""
            Invoice.BillAddressPostalCode = ""
            Invoice.BillAddressState = ""
            Invoice.Classification = ""
            Invoice.CustomerJob = ""
            Invoice.CustomerMessage = ""
            Invoice.CustomerSalesTaxCode = ""
            Invoice.DueDate = ""
            Invoice.FOB = ""
            Invoice.InvoiceDate = ""
            ReDim Invoice.InvoiceLine(0)
            Invoice.InvoiceNumber = ""
            Invoice.IsPending = False
            Invoice.IsToBeEmailed = False
            Invoice.IsToBePrinted = False
            Invoice.PONumber = ""
            Invoice.SalesRep = ""
            Invoice.SalesTax = ""
            Invoice.ShipAddress1 = ""
            Invoice.ShipAddress2 = ""
            Invoice.ShipAddress3 = ""
            Invoice.ShipAddressCity = ""
            Invoice.ShipAddressCountry = ""
            Invoice.ShipAddressNote = ""
            Invoice.ShipAddressPostalCode = ""
            Invoice.ShipAddressState = ""
            Invoice.ShipDate = ""
            Invoice.ShipMethod = ""
            Invoice.Template = ""
            Invoice.Terms = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the version message and does nothing else; since no return value is assigned, the
    ''' caller receives False.
    ''' </summary>
    Function TransmitInvoice() As Boolean
        MsgBox("This functionality only exists in the ""Service Version"" of the software.", MsgBoxStyle.Exclamation, "Wrong version of the software")

    End Function
    ''' <summary>
    ''' Shows the same version message; no customer data is sent or changed.
    ''' </summary>
    Sub TransmitCustomer()
        MsgBox("This functionality only exists in the ""Service Version"" of the software.", MsgBoxStyle.Exclamation, "Wrong version of the software")
    End Sub
    ''' <summary>
    ''' Same version message; SearchName is not consulted and Customer is left as it was.
    ''' </summary>
    Sub FindCustomerInQuickBooks(ByVal SearchName As String)
        MsgBox("This functionality only exists in the ""Service Version"" of the software.", MsgBoxStyle.Exclamation, "Wrong version of the software")

    End Sub

    ''' <summary>
    ''' Returns False for any SearchName without building or sending a query.
    ''' </summary>
    Function DoesCustomerExist(ByVal SearchName As String) As Boolean

        Return False
    End Function
    ''' <summary>
    ''' Likewise returns False for any SearchName and leaves Customer untouched.
    ''' </summary>
    Function LoadCustomerData(ByVal SearchName As String) As Boolean

        Return False
    End Function
    Function DoCustomerQuery(ByVal SearchName As String) As Boolean


    End Function
    Function DoCustomerQuery2(ByVal SearchName As String) As Boolean


    End Function
    Function BuildCustomerPicklist() As Boolean

    End Function
    ''' <summary>
    ''' Appends a CustomerQueryRq that asks for active customers whose name contains SearchName and
    ''' lists the fields to return. Elements appear in the output in the order they are appended
    ''' here: ActiveStatus, then NameFilter, then the IncludeRetElement entries. The requested
    ''' fields include all of those WalkCustomerRet copies into Customer.
    ''' </summary>
    Sub BuildCustomerQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal SearchName As String)

        Dim CustomerQueryRq As XmlElement = doc.CreateElement("CustomerQueryRq")
        parent.AppendChild(CustomerQueryRq)

        'Set field value for ActiveStatus
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "ActiveStatus", "ActiveOnly"))

        'Set field value for NameFilter
        Dim NameFilter As XmlElement = doc.CreateElement("NameFilter")
        CustomerQueryRq.AppendChild(NameFilter)
        NameFilter.AppendChild(MakeSimpleElem(doc, "MatchCriterion", "Contains"))
        ' With MatchCriterion Contains, a SearchName of "abc" matches any customer whose name has
        ' "abc" anywhere in it, so several records can come back.
        NameFilter.AppendChild(MakeSimpleElem(doc, "Name", SearchName))

        'Set field value for IncludeRetElement
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ListID"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Name"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FullName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "IsActive"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CompanyName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Salutation"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FirstName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "MiddleName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "LastName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Suffix"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "BillAddress"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ShipAddress"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Phone"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Mobile"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Pager"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AltPhone"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Fax"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Email"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Contact"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesRepRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Balance"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "TermsRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "TotalBalance"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ResaleNumber"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AccountNumber"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CreditLimit"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "PreferredPaymentMethodRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CreditCardInfo"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobStatus"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobStartDate"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobProjectedEndDate"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobEndDate"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobDesc"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Notes"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "DeliveryMethod"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "PriceLevelRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AltContact"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesTaxCodeRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CustomerTypeRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ItemSalesTaxRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesTaxCountry"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobTypeRef"))


    End Sub
    ''' <summary>
    ''' Builds the same CustomerQueryRq as BuildCustomerQueryRq but without a NameFilter element.
    ''' The request therefore covers every active customer, and the response can be large.
    ''' </summary>
    Sub BuildCustomerQueryRq2(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal SearchName As String)

        Dim CustomerQueryRq As XmlElement = doc.CreateElement("CustomerQueryRq")
        parent.AppendChild(CustomerQueryRq)

        'Set field value for ActiveStatus
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "ActiveStatus", "ActiveOnly"))

        'Set field value for IncludeRetElement
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ListID"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Name"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FullName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "IsActive"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CompanyName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Salutation"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FirstName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "MiddleName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "LastName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Suffix"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "BillAddress"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ShipAddress"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Phone"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Mobile"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Pager"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AltPhone"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Fax"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Email"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Contact"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesRepRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Balance"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "TermsRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "TotalBalance"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ResaleNumber"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AccountNumber"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CreditLimit"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "PreferredPaymentMethodRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CreditCardInfo"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobStatus"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobStartDate"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobProjectedEndDate"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobEndDate"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobDesc"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Notes"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "DeliveryMethod"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "PriceLevelRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "AltContact"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesTaxCodeRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CustomerTypeRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ItemSalesTaxRef"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesTaxCountry"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "JobTypeRef"))


    End Sub
    ''' <summary>
    ''' Builds an unfiltered query for active customers that asks only for identity, company,
    ''' billing address, phone, email and contact fields, a smaller set than the full query
    ''' requests.
    ''' </summary>
    Sub BuildCustomerQueryForPicklist(ByVal doc As XmlDocument, ByVal parent As XmlElement)

        Dim CustomerQueryRq As XmlElement = doc.CreateElement("CustomerQueryRq")
        parent.AppendChild(CustomerQueryRq)

        'Set field value for ActiveStatus
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "ActiveStatus", "ActiveOnly"))

        'Set field value for IncludeRetElement
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ListID"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Name"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FullName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "CompanyName"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "BillAddress"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Phone"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Email"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Contact"))

    End Sub
    ''' <summary>
    ''' Builds a query that names one customer through a FullName element holding SearchName,
    ''' instead of a Contains filter, and asks back only Name and FullName. No ActiveStatus element
    ''' is added. WalkCustomerExactQueryRs and LoadCustomerExactQueryRs read responses of this same
    ''' CustomerQueryRs form.
    ''' </summary>
    Sub BuildCustomerExactQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal SearchName As String)

        Dim CustomerQueryRq As XmlElement = doc.CreateElement("CustomerQueryRq")
        parent.AppendChild(CustomerQueryRq)

        'Set field value for FullName
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "FullName", SearchName))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Name"))
        CustomerQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FullName"))

    End Sub
    ''' <summary>
    ''' Parses a customer query response and loads each returned record into Customer. It needs
    ''' exactly one CustomerQueryRs element and a statusCode of 0; anything else returns False and
    ''' leaves Customer alone. On success, each CustomerRet goes through WalkCustomerRet, which
    ''' resets Customer first, so with three matches Customer ends up holding the third. The
    ''' response must be well-formed XML, because LoadXml throws otherwise. The statusCode,
    ''' statusSeverity and statusMessage attributes must all be present, since .Value is read from
    ''' each lookup.
    ''' </summary>
    Function WalkCustomerQueryRs(ByVal response As String) As Boolean

        Dim CustomerQueryRsList As XmlNodeList
        Dim CustomerQueryRset As XmlNode
        Dim ResponseDoc As XmlDocument
        Dim Reply As Boolean
        Reply = False
        ResponseDoc = New XmlDocument
        ResponseDoc.LoadXml(response)
        CustomerQueryRsList = ResponseDoc.GetElementsByTagName("CustomerQueryRs")
        ' Zero CustomerQueryRs elements, or more than one, skips all processing and returns False.
        If CustomerQueryRsList.Count = 1 Then
            CustomerQueryRset = CustomerQueryRsList.Item(0)
            Dim attrs = CustomerQueryRset.Attributes
            Dim status As String = attrs.GetNamedItem("statusCode").Value
            Dim severity As String = attrs.GetNamedItem("statusSeverity").Value
            Dim message As String = attrs.GetNamedItem("statusMessage").Value
            ' Only statusCode 0 counts as success; any other code, such as 1, goes to the Else
            ' branch and returns False.
            If Convert.ToInt32(status) = 0 Then
                Reply = True
                ' Return Reply at the end sets the result; this assignment to the function name
                ' carries the same True.
                WalkCustomerQueryRs = True

                Dim CustomerRet As XmlNodeList
                Dim CustomerRetNode As XmlNode
                Dim x, j As Integer

                ' The // path searches from the document root rather than only below
                ' CustomerQueryRset. Together with the single-CustomerQueryRs check above, that
                ' still finds this response's records.
                CustomerRet = CustomerQueryRset.SelectNodes("//CustomerRet")
                For j = 0 To CustomerRet.Count - 1
                    CustomerRetNode = CustomerRet.Item(j)
                    WalkCustomerRet(CustomerRetNode)

                Next
            Else
                Reply = False
            End If
        End If

        Return Reply

    End Function
    ''' <summary>
    ''' Parses a customer query response and lets the user pick from the matches. Its checks are
    ''' those of WalkCustomerQueryRs. On success, each CustomerRet is loaded through the lighter
    ''' WalkCustomerRet2 and turned into one row of a frmCustomer grid. Customer is then reset and
    ''' given Searchname as its Name, and the form is shown with ShowDialog. Returns True on
    ''' success. It returns False when the response has no single CustomerQueryRs or a non-zero
    ''' status, in which case no form appears.
    ''' </summary>
    Function WalkCustomerQueryRs2(ByVal response As String, ByVal Searchname As String) As Boolean

        Dim CustomerQueryRsList As XmlNodeList
        Dim CustomerQueryRset As XmlNode
        Dim ResponseDoc As XmlDocument
        Dim Reply As Boolean
        Reply = False
        ResponseDoc = New XmlDocument
        ResponseDoc.LoadXml(response)
        CustomerQueryRsList = ResponseDoc.GetElementsByTagName("CustomerQueryRs")
        If CustomerQueryRsList.Count = 1 Then
            CustomerQueryRset = CustomerQueryRsList.Item(0)
            Dim attrs = CustomerQueryRset.Attributes
            Dim status As String = attrs.GetNamedItem("statusCode").Value
            Dim severity As String = attrs.GetNamedItem("statusSeverity").Value
            Dim message As String = attrs.GetNamedItem("statusMessage").Value
            If Convert.ToInt32(status) = 0 Then
                Dim F As New frmCustomer
                ' The five columns match, in order, the five values joined by "|@|" in each AddRow
                ' call below.
                F.AddColumn("Name:Job", 300)
                F.AddColumn("Contact", 200)
                F.AddColumn("Billing Address", 500)
                F.AddColumn("City", 200)
                F.AddColumn("State", 200)
                Reply = True
                WalkCustomerQueryRs2 = True

                Dim CustomerRet As XmlNodeList
                Dim CustomerRetNode As XmlNode
                Dim x, j As Integer

                CustomerRet = CustomerQueryRset.SelectNodes("//CustomerRet")
                For j = 0 To CustomerRet.Count - 1
                    CustomerRetNode = CustomerRet.Item(j)
                    WalkCustomerRet2(CustomerRetNode)
                    ' Row text joins FullName, Contact, the combined billing address lines, City
                    ' and State with "|@|". The three address lines are joined with single spaces
                    ' and trimmed only at the ends. So Addr1 "L1", Addr2 "" and Addr3 "L3" give
                    ' "L1  L3" with two inner spaces, and three empty lines give "".
                    F.AddRow(Customer.FullName & "|@|" & Customer.Contact & "|@|" & Trim(Customer.BillAddress1 & " " & Customer.BillAddress2 & " " & Customer.BillAddress3) & "|@|" & Customer.BillAddressCity & "|@|" & Customer.BillAddressState)

                Next
                ' After the loop Customer holds the last row's data. Resetting it and setting Name
                ' to Searchname means the dialog opens with a blank record named after the search
                ' text rather than with that last customer.
                NewCustomer()
                Customer.Name = Searchname
                F.ShowDialog()
            Else
                Reply = False
            End If
        End If

        Return Reply

    End Function

    Function WalkCustomerQueryBuildPicklist(ByVal response As String) As Boolean

    End Function
    ''' <summary>
    ''' Reports whether an exact-name customer query succeeded, without loading anything into
    ''' Customer. The structure and status checks are those of WalkCustomerQueryRs. With statusCode
    ''' 0 the result is True whatever number of CustomerRet elements came back, zero included,
    ''' because a node count is never below 0.
    ''' </summary>
    Function WalkCustomerExactQueryRs(ByVal response As String) As Boolean

        Dim CustomerQueryRsList As XmlNodeList
        Dim CustomerQueryRset As XmlNode
        Dim ResponseDoc As XmlDocument
        Dim Reply As Boolean
        Reply = False
        ResponseDoc = New XmlDocument
        ResponseDoc.LoadXml(response)
        CustomerQueryRsList = ResponseDoc.GetElementsByTagName("CustomerQueryRs")
        If CustomerQueryRsList.Count = 1 Then
            CustomerQueryRset = CustomerQueryRsList.Item(0)
            Dim attrs = CustomerQueryRset.Attributes
            Dim status As String = attrs.GetNamedItem("statusCode").Value
            Dim severity As String = attrs.GetNamedItem("statusSeverity").Value
            Dim message As String = attrs.GetNamedItem("statusMessage").Value
            If Convert.ToInt32(status) = 0 Then

                Dim CustomerRet As XmlNodeList
                Dim CustomerRetNode As XmlNode
                Dim x, j As Integer

                CustomerRet = CustomerQueryRset.SelectNodes("//CustomerRet")
                If CustomerRet.Count > -1 Then Reply = True


            Else
                Reply = False
            End If
        End If

        Return Reply

    End Function
    ''' <summary>
    ''' Parses an exact-name customer query and loads the match into Customer. A single
    ''' CustomerQueryRs with statusCode 0 returns True however many CustomerRet nodes came back, but
    ''' only a lone CustomerRet is passed to WalkCustomerRet. With zero or several matches, Customer
    ''' keeps whatever it held before the call.
    ''' </summary>
    Function LoadCustomerExactQueryRs(ByVal response As String) As Boolean

        Dim CustomerQueryRsList As XmlNodeList
        Dim CustomerQueryRset As XmlNode
        Dim ResponseDoc As XmlDocument
        Dim Reply As Boolean
        Reply = False
        ResponseDoc = New XmlDocument
        ResponseDoc.LoadXml(response)
        CustomerQueryRsList = ResponseDoc.GetElementsByTagName("CustomerQueryRs")
        If CustomerQueryRsList.Count = 1 Then
            CustomerQueryRset = CustomerQueryRsList.Item(0)
            Dim attrs = CustomerQueryRset.Attributes
            Dim status As String = attrs.GetNamedItem("statusCode").Value
            Dim severity As String = attrs.GetNamedItem("statusSeverity").Value
            Dim message As String = attrs.GetNamedItem("statusMessage").Value
            If Convert.ToInt32(status) = 0 Then

                Dim CustomerRet As XmlNodeList
                Dim CustomerRetNode As XmlNode
                Dim x, j As Integer

                CustomerRet = CustomerQueryRset.SelectNodes("//CustomerRet")
                If CustomerRet.Count > -1 Then Reply = True
                ' With two matches nothing is loaded; with exactly one, the loop below runs once,
                ' for index 0.
                If CustomerRet.Count = 1 Then
                    For j = 0 To CustomerRet.Count - 1
                        CustomerRetNode = CustomerRet.Item(j)
                        WalkCustomerRet(CustomerRetNode)

                    Next
                End If

            Else
                Reply = False
            End If
        End If

        Return Reply

    End Function
    ''' <summary>
    ''' Loads a subset of one CustomerRet into Customer after resetting it. The subset is ListID,
    ''' Name, FullName and company; billing and shipping address lines with city, state and postal
    ''' code; and phone, email, contact, account number, job status, job start date and job
    ''' description. ListID, Name and FullName are read without a Nothing check. A record missing
    ''' one of them raises an exception that the Catch absorbs, leaving Customer with only the
    ''' fields copied before that point.
    ''' </summary>
    Sub WalkCustomerRet2(ByVal CustomerRet As XmlNode)
        ' A Nothing node returns at once without resetting Customer, so the previous record stays
        ' in place.
        If CustomerRet Is Nothing Then
            Exit Sub
        End If

        Dim ErrMessage As String

        Try
            NewCustomer()
            If True Then Customer.ListID = CustomerRet.SelectSingleNode("./ListID").InnerText
            Customer.Name = CustomerRet.SelectSingleNode("./Name").InnerText
            Customer.FullName = CustomerRet.SelectSingleNode("./FullName").InnerText
            If CustomerRet.SelectSingleNode("./CompanyName") IsNot Nothing Then Customer.CompanyName = CustomerRet.SelectSingleNode("./CompanyName").InnerText


            ' Address children are looked up only when the BillAddress element exists, and each
            ' missing child keeps the empty string NewCustomer set. Country and Note are not read
            ' in this loader.
            Dim BillAddress As XmlNode = CustomerRet.SelectSingleNode("./BillAddress")
            If BillAddress IsNot Nothing Then
                If CustomerRet.SelectSingleNode("./BillAddress/Addr1") IsNot Nothing Then Customer.BillAddress1 = CustomerRet.SelectSingleNode("./BillAddress/Addr1").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/Addr2") IsNot Nothing Then Customer.BillAddress2 = CustomerRet.SelectSingleNode("./BillAddress/Addr2").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/Addr3") IsNot Nothing Then Customer.BillAddress3 = CustomerRet.SelectSingleNode("./BillAddress/Addr3").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/City") IsNot Nothing Then Customer.BillAddressCity = CustomerRet.SelectSingleNode("./BillAddress/City").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/State") IsNot Nothing Then Customer.BillAddressState = CustomerRet.SelectSingleNode("./BillAddress/State").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/PostalCode") IsNot Nothing Then Customer.BillAddressPostalCode = CustomerRet.SelectSingleNode("./BillAddress/PostalCode").InnerText

            End If

            Dim ShipAddress As XmlNode = CustomerRet.SelectSingleNode("./ShipAddress")
            If ShipAddress IsNot Nothing Then
                If CustomerRet.SelectSingleNode("./ShipAddress/Addr1") IsNot Nothing Then Customer.ShipAddress1 = CustomerRet.SelectSingleNode("./ShipAddress/Addr1").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/Addr2") IsNot Nothing Then Customer.ShipAddress2 = CustomerRet.SelectSingleNode("./ShipAddress/Addr2").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/Addr3") IsNot Nothing Then Customer.ShipAddress3 = CustomerRet.SelectSingleNode("./ShipAddress/Addr3").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/City") IsNot Nothing Then Customer.ShipAddressCity = CustomerRet.SelectSingleNode("./ShipAddress/City").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/State") IsNot Nothing Then Customer.ShipAddressState = CustomerRet.SelectSingleNode("./ShipAddress/State").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/PostalCode") IsNot Nothing Then Customer.ShipAddressPostalCode = CustomerRet.SelectSingleNode("./ShipAddress/PostalCode").InnerText

            End If
            If CustomerRet.SelectSingleNode("./Phone") IsNot Nothing Then Customer.Phone = CustomerRet.SelectSingleNode("./Phone").InnerText
            If CustomerRet.SelectSingleNode("./Email") IsNot Nothing Then Customer.Email = CustomerRet.SelectSingleNode("./Email").InnerText
            If CustomerRet.SelectSingleNode("./Contact") IsNot Nothing Then Customer.Contact = CustomerRet.SelectSingleNode("./Contact").InnerText
            If CustomerRet.SelectSingleNode("./AccountNumber") IsNot Nothing Then Customer.AccountNumber = CustomerRet.SelectSingleNode("./AccountNumber").InnerText
            If CustomerRet.SelectSingleNode("./JobStatus") IsNot Nothing Then Customer.JobStatus = CustomerRet.SelectSingleNode("./JobStatus").InnerText
            ' The start date is copied as the response text rather than passed through QBDate.
            If CustomerRet.SelectSingleNode("./JobStartDate") IsNot Nothing Then Customer.JobStartDate = CustomerRet.SelectSingleNode("./JobStartDate").InnerText

            If CustomerRet.SelectSingleNode("./JobDesc") IsNot Nothing Then Customer.JobDesc = CustomerRet.SelectSingleNode("./JobDesc").InnerText

        Catch ex As Exception
            ErrMessage = ex.StackTrace & " - " & ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' Loads one CustomerRet into Customer in full. Customer is reset, then each element is copied
    ''' when present, so elements missing from the response keep NewCustomer's blanks. Reference
    ''' elements such as CustomerTypeRef, TermsRef, SalesRepRef, SalesTaxCodeRef, ItemSalesTaxRef,
    ''' PreferredPaymentMethodRef, JobTypeRef and PriceLevelRef supply their FullName text to the
    ''' matching Customer field. ListID, Name and FullName are read without a Nothing check, and
    ''' IsActive goes through CBool. An exception from either stops the copy at that point and is
    ''' absorbed by the Catch.
    ''' </summary>
    Sub WalkCustomerRet(ByVal CustomerRet As XmlNode)
        If CustomerRet Is Nothing Then
            Exit Sub
        End If

        Dim ErrMessage As String

        Try
            NewCustomer()
            ' If ListID, Name or FullName is absent, SelectSingleNode returns Nothing and reading
            ' InnerText throws. The Catch then ends the load with all later fields still blank.
            If True Then Customer.ListID = CustomerRet.SelectSingleNode("./ListID").InnerText
            Customer.Name = CustomerRet.SelectSingleNode("./Name").InnerText
            Customer.FullName = CustomerRet.SelectSingleNode("./FullName").InnerText
            ' CBool accepts "true" or "false" in any case. Other text throws and, through the
            ' Catch, leaves every later field at its blank default.
            If CustomerRet.SelectSingleNode("./IsActive") IsNot Nothing Then Customer.IsActive = CBool(CustomerRet.SelectSingleNode("./IsActive").InnerText)
            If CustomerRet.SelectSingleNode("./CompanyName") IsNot Nothing Then Customer.CompanyName = CustomerRet.SelectSingleNode("./CompanyName").InnerText
            If CustomerRet.SelectSingleNode("./Salutation") IsNot Nothing Then Customer.Salutation = CustomerRet.SelectSingleNode("./Salutation").InnerText
            If CustomerRet.SelectSingleNode("./FirstName") IsNot Nothing Then Customer.FirstName = CustomerRet.SelectSingleNode("./FirstName").InnerText
            If CustomerRet.SelectSingleNode("./MiddleName") IsNot Nothing Then Customer.MiddleName = CustomerRet.SelectSingleNode("./MiddleName").InnerText
            If CustomerRet.SelectSingleNode("./LastName") IsNot Nothing Then Customer.LastName = CustomerRet.SelectSingleNode("./LastName").InnerText
            ' The address block is checked as a whole first. BillAddress/Country and
            ' BillAddress/Note are read here, unlike in WalkCustomerRet2.
            Dim BillAddress As XmlNode = CustomerRet.SelectSingleNode("./BillAddress")
            If BillAddress IsNot Nothing Then
                If CustomerRet.SelectSingleNode("./BillAddress/Addr1") IsNot Nothing Then Customer.BillAddress1 = CustomerRet.SelectSingleNode("./BillAddress/Addr1").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/Addr2") IsNot Nothing Then Customer.BillAddress2 = CustomerRet.SelectSingleNode("./BillAddress/Addr2").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/Addr3") IsNot Nothing Then Customer.BillAddress3 = CustomerRet.SelectSingleNode("./BillAddress/Addr3").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/City") IsNot Nothing Then Customer.BillAddressCity = CustomerRet.SelectSingleNode("./BillAddress/City").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/State") IsNot Nothing Then Customer.BillAddressState = CustomerRet.SelectSingleNode("./BillAddress/State").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/PostalCode") IsNot Nothing Then Customer.BillAddressPostalCode = CustomerRet.SelectSingleNode("./BillAddress/PostalCode").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/Country") IsNot Nothing Then Customer.BillAddressCountry = CustomerRet.SelectSingleNode("./BillAddress/Country").InnerText
                If CustomerRet.SelectSingleNode("./BillAddress/Note") IsNot Nothing Then Customer.BillAddressNote = CustomerRet.SelectSingleNode("./BillAddress/Note").InnerText
            End If

            Dim ShipAddress As XmlNode = CustomerRet.SelectSingleNode("./ShipAddress")
            If ShipAddress IsNot Nothing Then
                If CustomerRet.SelectSingleNode("./ShipAddress/Addr1") IsNot Nothing Then Customer.ShipAddress1 = CustomerRet.SelectSingleNode("./ShipAddress/Addr1").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/Addr2") IsNot Nothing Then Customer.ShipAddress2 = CustomerRet.SelectSingleNode("./ShipAddress/Addr2").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/Addr3") IsNot Nothing Then Customer.ShipAddress3 = CustomerRet.SelectSingleNode("./ShipAddress/Addr3").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/City") IsNot Nothing Then Customer.ShipAddressCity = CustomerRet.SelectSingleNode("./ShipAddress/City").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/State") IsNot Nothing Then Customer.ShipAddressState = CustomerRet.SelectSingleNode("./ShipAddress/State").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/PostalCode") IsNot Nothing Then Customer.ShipAddressPostalCode = CustomerRet.SelectSingleNode("./ShipAddress/PostalCode").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/Country") IsNot Nothing Then Customer.ShipAddressCountry = CustomerRet.SelectSingleNode("./ShipAddress/Country").InnerText
                If CustomerRet.SelectSingleNode("./ShipAddress/Note") IsNot Nothing Then Customer.ShipAddressNote = CustomerRet.SelectSingleNode("./ShipAddress/Note").InnerText
            End If
            If CustomerRet.SelectSingleNode("./Phone") IsNot Nothing Then Customer.Phone = CustomerRet.SelectSingleNode("./Phone").InnerText
            If CustomerRet.SelectSingleNode("./AltPhone") IsNot Nothing Then Customer.AltPhone = CustomerRet.SelectSingleNode("./AltPhone").InnerText
            If CustomerRet.SelectSingleNode("./Fax") IsNot Nothing Then Customer.Fax = CustomerRet.SelectSingleNode("./Fax").InnerText
            If CustomerRet.SelectSingleNode("./Email") IsNot Nothing Then Customer.Email = CustomerRet.SelectSingleNode("./Email").InnerText
            If CustomerRet.SelectSingleNode("./Contact") IsNot Nothing Then Customer.Contact = CustomerRet.SelectSingleNode("./Contact").InnerText
            If CustomerRet.SelectSingleNode("./AltContact") IsNot Nothing Then Customer.AltContact = CustomerRet.SelectSingleNode("./AltContact").InnerText
            ' For each reference element, the FullName child is what reaches Customer; this one
            ' fills CustomerType.
            Dim CustomerTypeRef As XmlNode = CustomerRet.SelectSingleNode("./CustomerTypeRef")
            If CustomerTypeRef IsNot Nothing Then
                Dim CustomerTypeRef_ListID As String
                If CustomerRet.SelectSingleNode("./CustomerTypeRef/ListID") IsNot Nothing Then CustomerTypeRef_ListID = CustomerRet.SelectSingleNode("./CustomerTypeRef/ListID").InnerText
                If CustomerRet.SelectSingleNode("./CustomerTypeRef/FullName") IsNot Nothing Then Customer.CustomerType = CustomerRet.SelectSingleNode("./CustomerTypeRef/FullName").InnerText
            End If
            Dim TermsRef As XmlNode = CustomerRet.SelectSingleNode("./TermsRef")
            If TermsRef IsNot Nothing Then
                Dim TermsRef_ListID As String
                If CustomerRet.SelectSingleNode("./TermsRef/ListID") IsNot Nothing Then TermsRef_ListID = CustomerRet.SelectSingleNode("./TermsRef/ListID").InnerText
                ' The terms name fills Customer.Terms, which CustomerVerify later limits to 31
                ' characters.
                If CustomerRet.SelectSingleNode("./TermsRef/FullName") IsNot Nothing Then Customer.Terms = CustomerRet.SelectSingleNode("./TermsRef/FullName").InnerText
            End If
            Dim SalesRepRef As XmlNode = CustomerRet.SelectSingleNode("./SalesRepRef")
            If SalesRepRef IsNot Nothing Then
                Dim SalesRepRef_ListID As String
                If CustomerRet.SelectSingleNode("./SalesRepRef/ListID") IsNot Nothing Then SalesRepRef_ListID = CustomerRet.SelectSingleNode("./SalesRepRef/ListID").InnerText
                If CustomerRet.SelectSingleNode("./SalesRepRef/FullName") IsNot Nothing Then Customer.SalesRep = CustomerRet.SelectSingleNode("./SalesRepRef/FullName").InnerText
            End If
            ' Balance and TotalBalance are kept as the response text, with no numeric parsing.
            If CustomerRet.SelectSingleNode("./Balance") IsNot Nothing Then Customer.Balance = CustomerRet.SelectSingleNode("./Balance").InnerText
            If CustomerRet.SelectSingleNode("./TotalBalance") IsNot Nothing Then Customer.TotalBalance = CustomerRet.SelectSingleNode("./TotalBalance").InnerText

            Dim SalesTaxCodeRef As XmlNode = CustomerRet.SelectSingleNode("./SalesTaxCodeRef")
            If SalesTaxCodeRef IsNot Nothing Then
                Dim SalesTaxCodeRef_ListID As String
                If CustomerRet.SelectSingleNode("./SalesTaxCodeRef/ListID") IsNot Nothing Then SalesTaxCodeRef_ListID = CustomerRet.SelectSingleNode("./SalesTaxCodeRef/ListID").InnerText
                If CustomerRet.SelectSingleNode("./SalesTaxCodeRef/FullName") IsNot Nothing Then Customer.SalesTaxCode = CustomerRet.SelectSingleNode("./SalesTaxCodeRef/FullName").InnerText
            End If
            Dim ItemSalesTaxRef As XmlNode = CustomerRet.SelectSingleNode("./ItemSalesTaxRef")
            If ItemSalesTaxRef IsNot Nothing Then
                Dim ItemSalesTaxRef_ListID As String
                If CustomerRet.SelectSingleNode("./ItemSalesTaxRef/ListID") IsNot Nothing Then ItemSalesTaxRef_ListID = CustomerRet.SelectSingleNode("./ItemSalesTaxRef/ListID").InnerText
                If CustomerRet.SelectSingleNode("./ItemSalesTaxRef/FullName") IsNot Nothing Then Customer.ItemSalesTaxCode = CustomerRet.SelectSingleNode("./ItemSalesTaxRef/FullName").InnerText
            End If
            If CustomerRet.SelectSingleNode("./ResaleNumber") IsNot Nothing Then Customer.ResaleNumber = CustomerRet.SelectSingleNode("./ResaleNumber").InnerText
            If CustomerRet.SelectSingleNode("./AccountNumber") IsNot Nothing Then Customer.AccountNumber = CustomerRet.SelectSingleNode("./AccountNumber").InnerText
            If CustomerRet.SelectSingleNode("./CreditLimit") IsNot Nothing Then Customer.CreditLimit = CustomerRet.SelectSingleNode("./CreditLimit").InnerText

            Dim PreferredPaymentMethodRef As XmlNode = CustomerRet.SelectSingleNode("./PreferredPaymentMethodRef")
            If PreferredPaymentMethodRef IsNot Nothing Then
                Dim PreferredPaymentMethodRef_ListID As String
                If CustomerRet.SelectSingleNode("./PreferredPaymentMethodRef/ListID") IsNot Nothing Then PreferredPaymentMethodRef_ListID = CustomerRet.SelectSingleNode("./PreferredPaymentMethodRef/ListID").InnerText
                ' The payment method name is stored only when the FullName child exists, so a
                ' PreferredPaymentMethodRef with only a ListID leaves the field blank.
                If CustomerRet.SelectSingleNode("./PreferredPaymentMethodRef/FullName") IsNot Nothing Then
                    Customer.PreferredPaymentMethod = CustomerRet.SelectSingleNode("./PreferredPaymentMethodRef/FullName").InnerText
                End If
            End If

            ' Card details sit under CreditCardInfo and are copied only when that element is
            ' present.
            Dim CreditCardInfo As XmlNode = CustomerRet.SelectSingleNode("./CreditCardInfo")
            If CreditCardInfo IsNot Nothing Then
                If CustomerRet.SelectSingleNode("./CreditCardInfo/CreditCardNumber") IsNot Nothing Then Customer.CreditCardNumber = CustomerRet.SelectSingleNode("./CreditCardInfo/CreditCardNumber").InnerText
                If CustomerRet.SelectSingleNode("./CreditCardInfo/ExpirationMonth") IsNot Nothing Then Customer.ExpirationMonth = CustomerRet.SelectSingleNode("./CreditCardInfo/ExpirationMonth").InnerText
                If CustomerRet.SelectSingleNode("./CreditCardInfo/ExpirationYear") IsNot Nothing Then Customer.ExpirationYear = CustomerRet.SelectSingleNode("./CreditCardInfo/ExpirationYear").InnerText
                If CustomerRet.SelectSingleNode("./CreditCardInfo/NameOnCard") IsNot Nothing Then Customer.NameOnCard = CustomerRet.SelectSingleNode("./CreditCardInfo/NameOnCard").InnerText
                If CustomerRet.SelectSingleNode("./CreditCardInfo/CreditCardAddress") IsNot Nothing Then Customer.CreditCardAddress = CustomerRet.SelectSingleNode("./CreditCardInfo/CreditCardAddress").InnerText
                If CustomerRet.SelectSingleNode("./CreditCardInfo/CreditCardPostalCode") IsNot Nothing Then Customer.CreditCardPostalCode = CustomerRet.SelectSingleNode("./CreditCardInfo/CreditCardPostalCode").InnerText
            End If
            If CustomerRet.SelectSingleNode("./JobStatus") IsNot Nothing Then Customer.JobStatus = CustomerRet.SelectSingleNode("./JobStatus").InnerText
            ' The job dates are stored as the response text and not reformatted with QBDate,
            ' unlike the date cases in SetCustomerData.
            If CustomerRet.SelectSingleNode("./JobStartDate") IsNot Nothing Then Customer.JobStartDate = CustomerRet.SelectSingleNode("./JobStartDate").InnerText
            If CustomerRet.SelectSingleNode("./JobProjectedEndDate") IsNot Nothing Then Customer.JobProjectedEndDate = CustomerRet.SelectSingleNode("./JobProjectedEndDate").InnerText
            If CustomerRet.SelectSingleNode("./JobEndDate") IsNot Nothing Then Customer.JobEndDate = CustomerRet.SelectSingleNode("./JobEndDate").InnerText
            If CustomerRet.SelectSingleNode("./JobDesc") IsNot Nothing Then Customer.JobDesc = CustomerRet.SelectSingleNode("./JobDesc").InnerText
            Dim JobTypeRef As XmlNode = CustomerRet.SelectSingleNode("./JobTypeRef")
            If JobTypeRef IsNot Nothing Then
                Dim JobTypeRef_ListID As String
                If CustomerRet.SelectSingleNode("./JobTypeRef/ListID") IsNot Nothing Then JobTypeRef_ListID = CustomerRet.SelectSingleNode("./JobTypeRef/ListID").InnerText
                If CustomerRet.SelectSingleNode("./JobTypeRef/FullName") IsNot Nothing Then Customer.JobType = CustomerRet.SelectSingleNode("./JobTypeRef/FullName").InnerText
            End If

            If CustomerRet.SelectSingleNode("./Notes") IsNot Nothing Then Customer.Notes = CustomerRet.SelectSingleNode("./Notes").InnerText
            Dim PriceLevelRef As XmlNode = CustomerRet.SelectSingleNode("./PriceLevelRef")
            If PriceLevelRef IsNot Nothing Then
                Dim PriceLevelRef_ListID As String
                If CustomerRet.SelectSingleNode("./PriceLevelRef/ListID") IsNot Nothing Then PriceLevelRef_ListID = CustomerRet.SelectSingleNode("./PriceLevelRef/ListID").InnerText
                ' Same rule as the other references: without a FullName child, PriceLevel stays
                ' blank.
                If CustomerRet.SelectSingleNode("./PriceLevelRef/FullName") IsNot Nothing Then
                    Customer.PriceLevel = CustomerRet.SelectSingleNode("./PriceLevelRef/FullName").InnerText
                End If
            End If

        Catch ex As Exception
            ErrMessage = ex.StackTrace & " - " & ex.Message
        End Try

    End Sub
    Sub DoCustomerAdd()


    End Sub
    ''' <summary>
    ''' Normalises the shared Invoice in place before it is written into a request. Each text field
    ''' goes through QBDataFix with its maximum length, the dates through QBDate and Payment through
    ''' QBAmountFix, and then each element of InvoiceLine goes through the same kinds of fixers. Any
    ''' of these can open an input box, so one call may wait on the user several times. Afterwards,
    ''' colons in the fixed text fields have become semicolons and each date field is yyyy-MM-dd or
    ''' empty.
    ''' </summary>
    Function InvoiceVerify() As Boolean

        ' check for invalid characters and length

        Invoice.BillAddress1 = QBDataFix(Invoice.BillAddress1, 41)
        Invoice.BillAddress2 = QBDataFix(Invoice.BillAddress2, 41)
        Invoice.BillAddress3 = QBDataFix(Invoice.BillAddress3, 41)
        Invoice.BillAddressCity = QBDataFix(Invoice.BillAddressCity, 31)
        Invoice.BillAddressState = QBDataFix(Invoice.BillAddressState, 21)
        Invoice.BillAddressPostalCode = QBDataFix(Invoice.BillAddressPostalCode, 13)
        Invoice.BillAddressCountry = QBDataFix(Invoice.BillAddressCountry, 31)
        Invoice.BillAddressNote = QBDataFix(Invoice.BillAddressNote, 41)
        Invoice.ShipAddress1 = QBDataFix(Invoice.ShipAddress1, 41)
        Invoice.ShipAddress2 = QBDataFix(Invoice.ShipAddress2, 41)
        Invoice.ShipAddress3 = QBDataFix(Invoice.ShipAddress3, 41)
        Invoice.ShipAddressCity = QBDataFix(Invoice.ShipAddressCity, 31)
        Invoice.ShipAddressState = QBDataFix(Invoice.ShipAddressState, 21)
        Invoice.ShipAddressPostalCode = QBDataFix(Invoice.ShipAddressPostalCode, 13)
        Invoice.ShipAddressCountry = QBDataFix(Invoice.ShipAddressCountry, 31)
        Invoice.ShipAddressNote = QBDataFix(Invoice.ShipAddressNote, 41)
        ' The length argument is the upper bound QBDataFix enforces: a 4001-character memo prompts
        ' the user, while a 4000-character one passes.
        Invoice.Memo = QBDataFix(Invoice.Memo, 4000)
        Invoice.Account = QBDataFix(Invoice.Account, 159)
        Invoice.Classification = QBDataFix(Invoice.Classification, 159)
        Invoice.CustomerJob = QBDataFix(Invoice.CustomerJob, 209)
        Invoice.CustomerMessage = QBDataFix(Invoice.CustomerMessage, 101)
        Invoice.CustomerSalesTaxCode = QBDataFix(Invoice.CustomerSalesTaxCode, 3)
        Invoice.DueDate = QBDate(Invoice.DueDate)
        Invoice.FOB = QBDataFix(Invoice.FOB, 13)
        ' InvoiceDate is converted here because SetInvoiceData stores it unconverted.
        Invoice.InvoiceDate = QBDate(Invoice.InvoiceDate)
        Invoice.InvoiceNumber = QBDataFix(Invoice.InvoiceNumber, 11)
        ' Payment must be numeric and at most 12 characters, or empty.
        Invoice.Payment = QBAmountFix(Invoice.Payment)
        Invoice.PONumber = QBDataFix(Invoice.PONumber, 25)
        Invoice.SalesRep = QBDataFix(Invoice.SalesRep, 5)
        Invoice.SalesTax = QBDataFix(Invoice.SalesTax, 31)
        Invoice.ShipDate = QBDate(Invoice.ShipDate)
        Invoice.ShipMethod = QBDataFix(Invoice.ShipMethod, 15)
        Invoice.Terms = QBDataFix(Invoice.Terms, 31)

        ' The loop covers element 0 as well as the lines above it, while BuildInvoiceAddRq reads
        ' only from element 1.
        For i = 0 To UBound(Invoice.InvoiceLine)
            ' Amount is only length-checked and has its colons replaced here; it is not tested as
            ' numeric. BuildInvoiceAddRq later formats it with FormatNumber, which needs numeric
            ' text.
            Invoice.InvoiceLine(i).Amount = QBDataFix(Invoice.InvoiceLine(i).Amount, 21)
            Invoice.InvoiceLine(i).Classification = QBDataFix(Invoice.InvoiceLine(i).Classification, 159)
            Invoice.InvoiceLine(i).Desc = QBDataFix(Invoice.InvoiceLine(i).Desc, 4000)
            Invoice.InvoiceLine(i).FullName = QBDataFix(Invoice.InvoiceLine(i).FullName, 41)
            Invoice.InvoiceLine(i).OrderLink = QBDataFix(Invoice.InvoiceLine(i).OrderLink, 36)
            ' Quantity uses the 12-character amount rule, while Rate on the next line uses
            ' QBPriceFix, which allows 13.
            Invoice.InvoiceLine(i).Quantity = QBAmountFix(Invoice.InvoiceLine(i).Quantity)
            Invoice.InvoiceLine(i).Rate = QBPriceFix(Invoice.InvoiceLine(i).Rate)
            Invoice.InvoiceLine(i).SalesTax = QBDataFix(Invoice.InvoiceLine(i).SalesTax, 6)
            Invoice.InvoiceLine(i).ServiceDate = QBDate(Invoice.InvoiceLine(i).ServiceDate)
            Invoice.InvoiceLine(i).UnitOfMeasure = QBDataFix(Invoice.InvoiceLine(i).UnitOfMeasure, 21)
        Next i

    End Function
    ''' <summary>
    ''' Applies the length-and-colon rule of QBDataFix to the shared Customer's text fields, writing
    ''' each corrected value back. Unlike InvoiceVerify, it checks no dates or amounts. Each call
    ''' can prompt the user, for example when Name is longer than 41 characters.
    ''' </summary>
    Sub CustomerVerify()

        Customer.Name = QBDataFix(Customer.Name, 41)
        Customer.CompanyName = QBDataFix(Customer.CompanyName, 41)
        Customer.Salutation = QBDataFix(Customer.Salutation, 15)
        Customer.FirstName = QBDataFix(Customer.FirstName, 25)
        Customer.MiddleName = QBDataFix(Customer.MiddleName, 5)
        Customer.LastName = QBDataFix(Customer.LastName, 25)
        Customer.BillAddress1 = QBDataFix(Customer.BillAddress1, 41)
        Customer.BillAddress2 = QBDataFix(Customer.BillAddress2, 41)
        Customer.BillAddress3 = QBDataFix(Customer.BillAddress3, 41)
        Customer.BillAddressCity = QBDataFix(Customer.BillAddressCity, 31)
        Customer.BillAddressState = QBDataFix(Customer.BillAddressState, 21)
        Customer.BillAddressPostalCode = QBDataFix(Customer.BillAddressPostalCode, 13)
        Customer.BillAddressCountry = QBDataFix(Customer.BillAddressCountry, 31)
        Customer.ShipAddress1 = QBDataFix(Customer.ShipAddress1, 41)
        Customer.ShipAddress2 = QBDataFix(Customer.ShipAddress2, 41)
        Customer.ShipAddress3 = QBDataFix(Customer.ShipAddress3, 41)
        Customer.ShipAddressCity = QBDataFix(Customer.ShipAddressCity, 31)
        Customer.ShipAddressState = QBDataFix(Customer.ShipAddressState, 21)
        Customer.ShipAddressPostalCode = QBDataFix(Customer.ShipAddressPostalCode, 13)

        Customer.Phone = QBDataFix(Customer.Phone, 21)
        Customer.AltPhone = QBDataFix(Customer.AltPhone, 21)
        Customer.Fax = QBDataFix(Customer.Fax, 21)
        Customer.Email = QBDataFix(Customer.Email, 1023)
        Customer.Contact = QBDataFix(Customer.Contact, 41)
        Customer.AltContact = QBDataFix(Customer.AltContact, 41)
        Customer.BillAddressNote = QBDataFix(Customer.BillAddressNote, 41)
        Customer.ShipAddressNote = QBDataFix(Customer.ShipAddressNote, 41)
        Customer.Terms = QBDataFix(Customer.Terms, 31)

    End Sub
    ''' <summary>
    ''' Replaces every colon in s with a semicolon and then enforces a maximum length of ilen
    ''' characters. While the text is too long, it is shown in an input box with a message naming
    ''' the limit, and the user's edit replaces it and goes through the colon replacement again. For
    ''' example, "A:B" with ilen 5 returns "A;B" at once, and a 45-character value with ilen 41
    ''' keeps prompting until at least 4 characters are removed. If an exception occurs, the Catch
    ''' discards it and the function returns Nothing, since no result was assigned.
    ''' </summary>
    Function QBDataFix(ByVal s As String, ByVal ilen As Integer) As String
        Dim newdata As String
        Dim msg As String
        Try
            Do
                ' The replacement runs on every pass, so a colon typed into the input box is
                ' converted too; "a:b:c" becomes "a;b;c".
                s = Replace(s, ":", ";", , , CompareMethod.Text)
                ' The check is inclusive, so a value exactly ilen characters long is accepted.
                If Len(s) <= ilen Then
                    Exit Do
                Else
                    msg = s & " exceeds the maximum length of " & ilen & " characters.  Please fix by removing some characters."
                    newdata = InputBox(msg, "Data too long", s)
                    s = newdata
                End If
            Loop
            QBDataFix = s
        Catch ex As Exception

        End Try

    End Function
    Sub BuildCustomerAddRq(ByVal doc As XmlDocument, ByVal parent As XmlElement)

    End Sub

    ''' <summary>
    ''' Creates an element owned by doc with tagVal as its text, without attaching it; every caller
    ''' here appends the result itself. Setting InnerText escapes markup characters, so a value of
    ''' "A&amp;B" is written out as "A&amp;amp;B".
    ''' </summary>
    Private Function MakeSimpleElem(ByVal doc As XmlDocument, ByVal tagName As String, ByVal tagVal As String) As XmlElement
        Dim Element = doc.CreateElement(tagName)
        Element.InnerText = tagVal
        Return Element
    End Function
    ''' <summary>
    ''' Shows the version message only; no request is built and the Boolean result is False.
    ''' </summary>
    Function DoInvoiceAdd() As Boolean
        MsgBox("This functionality only exists in the ""Service Version"" of the software.", MsgBoxStyle.Exclamation, "Wrong version of the software")


    End Function

    ''' <summary>
    ''' Writes the shared Invoice as an InvoiceAddRq under parent, in the order the elements are
    ''' appended. CustomerRef, PONumber and the three flags are always written. Classification,
    ''' Account, Template, InvoiceNumber, Terms, DueDate, SalesRep, FOB, ShipDate, ShipMethod, Memo
    ''' and CustomerMessage are written only when non-empty. Values are written exactly as they
    ''' stand in Invoice, so lengths, colons and date formats depend on InvoiceVerify having run
    ''' beforehand. The request ends with IncludeRetElement entries asking for TxnID and RefNumber
    ''' back.
    ''' </summary>
    Sub BuildInvoiceAddRq(ByVal doc As XmlDocument, ByVal parent As XmlElement)

        Dim InvoiceAddRq As XmlElement = doc.CreateElement("InvoiceAddRq")
        parent.AppendChild(InvoiceAddRq)

        Dim InvoiceAdd As XmlElement = doc.CreateElement("InvoiceAdd")
        InvoiceAddRq.AppendChild(InvoiceAdd)
        Dim CustomerRef As XmlElement = doc.CreateElement("CustomerRef")
        InvoiceAdd.AppendChild(CustomerRef)
        ' CustomerJob is written even when empty, which gives an empty FullName inside
        ' CustomerRef.
        CustomerRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.CustomerJob))

        'Set field value for ClassRef
        If Len(Invoice.Classification) > 0 Then
            Dim ClassRef As XmlElement = doc.CreateElement("ClassRef")
            InvoiceAdd.AppendChild(ClassRef)
            ClassRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.Classification))
        End If
        'Set field value for ARAccountRef
        If Len(Invoice.Account) > 0 Then
            Dim ARAccountRef As XmlElement = doc.CreateElement("ARAccountRef")
            InvoiceAdd.AppendChild(ARAccountRef)
            ARAccountRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.Account))
        End If
        If Len(Invoice.Template) > 0 Then
            Dim TemplateRef As XmlElement = doc.CreateElement("TemplateRef")
            InvoiceAdd.AppendChild(TemplateRef)
            TemplateRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.Template))
        End If
        ' InvoiceNumber is sent as RefNumber; when it is empty, no RefNumber element is written.
        If Len(Invoice.InvoiceNumber) > 0 Then
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "RefNumber", Invoice.InvoiceNumber))
        End If
        'Set field value for BillAddress
        If Len(Invoice.BillAddress1 & Invoice.BillAddress2 & Invoice.BillAddress3 & Invoice.BillAddressCity & Invoice.BillAddressState & Invoice.BillAddressPostalCode & Invoice.BillAddressNote & Invoice.BillAddressCountry) > 0 Then
            Dim BillAddress As XmlElement = doc.CreateElement("BillAddress")
            InvoiceAdd.AppendChild(BillAddress)
            BillAddress.AppendChild(MakeSimpleElem(doc, "Addr1", Invoice.BillAddress1))
            BillAddress.AppendChild(MakeSimpleElem(doc, "Addr2", Invoice.BillAddress2))
            BillAddress.AppendChild(MakeSimpleElem(doc, "Addr3", Invoice.BillAddress3))
            BillAddress.AppendChild(MakeSimpleElem(doc, "City", Invoice.BillAddressCity))
            BillAddress.AppendChild(MakeSimpleElem(doc, "State", Invoice.BillAddressState))
            BillAddress.AppendChild(MakeSimpleElem(doc, "PostalCode", Invoice.BillAddressPostalCode))
            BillAddress.AppendChild(MakeSimpleElem(doc, "Country", Invoice.BillAddressCountry))
            BillAddress.AppendChild(MakeSimpleElem(doc, "Note", Invoice.BillAddressNote))
        End If

        'Set field value for ShipAddress
        If Len(Invoice.ShipAddress1 & Invoice.ShipAddress2 & Invoice.ShipAddress3 & Invoice.ShipAddressCity & Invoice.ShipAddressState & Invoice.ShipAddressPostalCode & Invoice.ShipAddressNote & Invoice.ShipAddressCountry) > 0 Then
            ' Same all-or-nothing rule as BillAddress: any non-empty part writes all eight
            ' children.
            Dim ShipAddress As XmlElement = doc.CreateElement("ShipAddress")
            InvoiceAdd.AppendChild(ShipAddress)
            ShipAddress.AppendChild(MakeSimpleElem(doc, "Addr1", Invoice.ShipAddress1))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "Addr2", Invoice.ShipAddress2))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "Addr3", Invoice.ShipAddress3))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "City", Invoice.ShipAddressCity))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "State", Invoice.ShipAddressState))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "PostalCode", Invoice.ShipAddressPostalCode))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "Country", Invoice.ShipAddressCountry))
            ShipAddress.AppendChild(MakeSimpleElem(doc, "Note", Invoice.ShipAddressNote))
        End If

        'Set field value for IsPending
        If Invoice.IsPending Then
            ' Flags are written as "1" or "0" rather than as True or False text, and IsPending is
            ' present in every request.
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "IsPending", "1"))
        Else
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "IsPending", "0"))
        End If
        'Set field value for PONumber
        InvoiceAdd.AppendChild(MakeSimpleElem(doc, "PONumber", Invoice.PONumber))
        If Len(Invoice.Terms) > 0 Then
            Dim TermsRef As XmlElement = doc.CreateElement("TermsRef")
            InvoiceAdd.AppendChild(TermsRef)
            TermsRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.Terms))
        End If
        ' DueDate is written as stored. It is in yyyy-MM-dd form only after QBDate has processed
        ' it, which both SetInvoiceData and InvoiceVerify do.
        If Len(Invoice.DueDate) > 0 Then
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "DueDate", Invoice.DueDate))
        End If
        'Set field value for SalesRepRef
        If Len(Invoice.SalesRep) > 0 Then
            Dim SalesRepRef As XmlElement = doc.CreateElement("SalesRepRef")
            InvoiceAdd.AppendChild(SalesRepRef)
            SalesRepRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.SalesRep))
        End If
        'Set field value for FOB
        If Len(Invoice.FOB) > 0 Then
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "FOB", Invoice.FOB))
        End If
        'Set field value for ShipDate
        If Len(Invoice.ShipDate) > 0 Then
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "ShipDate", Invoice.ShipDate))
        End If
        'Set field value for ShipMethodRef
        If Len(Invoice.ShipMethod) > 0 Then
            Dim ShipMethodRef As XmlElement = doc.CreateElement("ShipMethodRef")
            InvoiceAdd.AppendChild(ShipMethodRef)
            ShipMethodRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.ShipMethod))
        End If
        If Len(Invoice.Memo) > 0 Then
            'Set field value for Memo
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "Memo", Invoice.Memo))
        End If
        'Set field value for CustomerMsgRef
        If Len(Invoice.CustomerMessage) > 0 Then
            Dim CustomerMsgRef As XmlElement = doc.CreateElement("CustomerMsgRef")
            InvoiceAdd.AppendChild(CustomerMsgRef)
            CustomerMsgRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.CustomerMessage))
        End If
        'Set field value for IsToBePrinted
        If Invoice.IsToBePrinted Then
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "IsToBePrinted", "1"))
        Else
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "IsToBePrinted", "0"))
        End If
        'Set field value for IsToBeEmailed
        If Invoice.IsToBeEmailed Then
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "IsToBeEmailed", "1"))
        Else
            InvoiceAdd.AppendChild(MakeSimpleElem(doc, "IsToBeEmailed", "0"))
        End If

        Dim dataExt As XmlElement
        Dim TestMsg As String
        TestMsg = "InvoiceLineAdd"
        ' Lines are read from index 1 to UBound, which leaves element 0, the slot NewInvoice
        ' creates, out of the request. A line with an empty FullName is skipped entirely, so rows
        ' without an item produce nothing.
        For iindex = 1 To UBound(Invoice.InvoiceLine)
            If Len(Invoice.InvoiceLine(iindex).FullName) > 0 Then
                Dim InvoiceLineAdd As XmlElement = doc.CreateElement("InvoiceLineAdd")
                InvoiceAdd.AppendChild(InvoiceLineAdd)
                Dim ItemRef As XmlElement = doc.CreateElement("ItemRef")
                InvoiceLineAdd.AppendChild(ItemRef)
                ItemRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.InvoiceLine(iindex).FullName))
                ' Desc is written for every included line, even when empty. Quantity,
                ' UnitOfMeasure, Rate, class, Amount and ServiceDate are written only when
                ' non-empty.
                InvoiceLineAdd.AppendChild(MakeSimpleElem(doc, "Desc", Invoice.InvoiceLine(iindex).Desc))
                If Len(Invoice.InvoiceLine(iindex).Quantity) > 0 Then
                    InvoiceLineAdd.AppendChild(MakeSimpleElem(doc, "Quantity", Invoice.InvoiceLine(iindex).Quantity))
                End If
                If Len(Invoice.InvoiceLine(iindex).UnitOfMeasure) > 0 Then
                    InvoiceLineAdd.AppendChild(MakeSimpleElem(doc, "UnitOfMeasure", Invoice.InvoiceLine(iindex).UnitOfMeasure))
                End If
                If Len(Invoice.InvoiceLine(iindex).Rate) > 0 Then
                    InvoiceLineAdd.AppendChild(MakeSimpleElem(doc, "Rate", Invoice.InvoiceLine(iindex).Rate))
                End If

                If Len(Invoice.InvoiceLine(iindex).Classification) > 0 Then
                    Dim ClassRef As XmlElement = doc.CreateElement("ClassRef")
                    InvoiceLineAdd.AppendChild(ClassRef)
                    ClassRef.AppendChild(MakeSimpleElem(doc, "FullName", Invoice.InvoiceLine(iindex).Classification))
                End If
                If Len(Invoice.InvoiceLine(iindex).Amount) > 0 Then
                    Dim Amt As String
                    Amt = Invoice.InvoiceLine(iindex).Amount
                    ' FormatNumber gives two decimals, a leading zero and no grouping or
                    ' parentheses: "1234.5" becomes "1234.50", ".5" becomes "0.50" and "-3"
                    ' becomes "-3.00". The decimal separator follows the current culture, and
                    ' non-numeric text makes FormatNumber throw.
                    Amt = FormatNumber(Amt, 2, TriState.True, TriState.False, TriState.False)
                    InvoiceLineAdd.AppendChild(MakeSimpleElem(doc, "Amount", Amt))
                End If
                ' ServiceDate is written as stored; InvoiceVerify is the routine here that puts it
                ' through QBDate.
                If Len(Invoice.InvoiceLine(iindex).ServiceDate) > 0 Then
                    InvoiceLineAdd.AppendChild(MakeSimpleElem(doc, "ServiceDate", Invoice.InvoiceLine(iindex).ServiceDate))
                End If
            End If

        Next

        ' These two IncludeRetElement entries come after InvoiceAdd and ask the response to return
        ' only the TxnID and RefNumber of the added invoice.
        InvoiceAddRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "TxnID"))
        InvoiceAddRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "RefNumber"))

    End Sub
    Function DoInvoiceQuery(ByVal sInvoiceNumber As String, ByVal sCustomer As String) As Integer

    End Function
    Sub DoReceivePaymentAdd()

    End Sub

    Sub BuildInvoiceQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, ByVal sInvoiceNumber As String)


    End Sub
    Function WalkInvoiceQueryRs(ByVal response As String, ByVal sCustomer As String) As Integer

    End Function
    Sub BuildReceivePaymentAddRq(ByVal doc As XmlDocument, ByVal parent As XmlElement)

    End Sub
    Sub WalkReceivePaymentAddRs(ByVal response As String)

    End Sub

    Function WalkInvoiceRet(ByVal InvoiceRet As XmlNode, ByVal sCustomer As String) As Integer

    End Function
    Sub WalkReceivePaymentRet(ByVal ReceivePaymentRet As XmlNode)

    End Sub
    Sub CreateQBItemsPicklist()


    End Sub
    ''' <summary>
    ''' Appends an ItemQueryRq for active items. With an empty ItemName, which is the default, no
    ''' NameFilter is written and every active item is requested; otherwise only items whose name
    ''' contains ItemName are requested.
    ''' </summary>
    Sub BuildItemQueryRq(ByVal doc As XmlDocument, ByVal parent As XmlElement, Optional ByVal ItemName As String = "")

        Dim ItemQueryRq As XmlElement = doc.CreateElement("ItemQueryRq")
        parent.AppendChild(ItemQueryRq)

        Dim Tracer As String
        Tracer = "nothing"

        'Set field value for ActiveStatus
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "ActiveStatus", "ActiveOnly"))

        'Set field value for NameFilter
        If Len(ItemName) > 0 Then
            ' With MatchCriterion Contains, an ItemName of "abc" selects every active item whose
            ' name includes "abc".
            Dim NameFilter As XmlElement = doc.CreateElement("NameFilter")
            ItemQueryRq.AppendChild(NameFilter)
            NameFilter.AppendChild(MakeSimpleElem(doc, "MatchCriterion", "Contains"))
            NameFilter.AppendChild(MakeSimpleElem(doc, "Name", ItemName))
        End If

        'Set field value for IncludeRetElement
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "Name"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "FullName"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ItemDesc"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "ManufacturerPartNumber"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesDesc"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesPrice"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesAndPurchase"))
        ItemQueryRq.AppendChild(MakeSimpleElem(doc, "IncludeRetElement", "SalesOrPurchase"))

    End Sub
    ''' <summary>
    ''' Fills four picklists from one item query response, in slots of allPicklists chosen by the
    ''' caller. iloop receives the general item list, iServiceloop the service items, iNonloop the
    ''' non-inventory items and iSalesTaxLoop the sales-tax items. Each list's arrays are first
    ''' sized for the total number of records with Count set to 0. Every child of ItemQueryRs is
    ''' then handed to LoadItemToPicklist, and finally each list is cut back with ReDim Preserve.
    ''' Unlike the customer walkers, any non-negative statusCode counts as success; the same
    ''' structure and attribute requirements apply.
    ''' </summary>
    Sub WalkItemQueryRs(ByVal response As String, ByVal iloop As Integer, ByVal iServiceloop As Integer, ByVal iNonloop As Integer, ByVal iSalesTaxLoop As Integer)

        Dim ItemQueryRsList As XmlNodeList
        Dim ItemQueryRset As XmlNode
        Dim ResponseDoc As XmlDocument
        ResponseDoc = New XmlDocument
        ResponseDoc.LoadXml(response)
        ItemQueryRsList = ResponseDoc.GetElementsByTagName("ItemQueryRs")
        If ItemQueryRsList.Count = 1 Then
            ItemQueryRset = ItemQueryRsList.Item(0)
            Dim attrs = ItemQueryRset.Attributes
            Dim status As String = attrs.GetNamedItem("statusCode").Value
            Dim severity As String = attrs.GetNamedItem("statusSeverity").Value
            Dim message As String = attrs.GetNamedItem("statusMessage").Value
            ' A status of 0 or any positive code, such as 1, is processed; negative codes skip the
            ' load and leave the picklists as they were.
            If Convert.ToInt32(status) >= 0 Then


                Dim ItemRet As XmlNodeList
                Dim ItemRetNode As XmlNode
                Dim CNT, j As Integer
                ' Every child node of ItemQueryRs is treated as a record. LoadItemToPicklist
                ' decides by element name which lists it joins and adds nothing for names it does
                ' not know.
                ItemRet = ItemQueryRset.ChildNodes
                ' CNT is the highest index, one less than the record count. Five records give CNT
                ' 4 and arrays with slots 0 to 4, enough even if all five land in one list. With
                ' no records, CNT is -1 and the arrays start empty.
                CNT = ItemRet.Count - 1
                ' ReDim without Preserve drops whatever the list held before, so each call
                ' rebuilds these four lists from scratch.
                ReDim allPicklists(iloop).Code1(CNT)
                ReDim allPicklists(iloop).Code2(CNT)
                ReDim allPicklists(iloop).Displaytext(CNT)
                allPicklists(iloop).Count = 0
                ReDim allPicklists(iServiceloop).Code1(CNT)
                ReDim allPicklists(iServiceloop).Code2(CNT)
                ReDim allPicklists(iServiceloop).Displaytext(CNT)
                allPicklists(iServiceloop).Count = 0
                ReDim allPicklists(iNonloop).Code1(CNT)
                ReDim allPicklists(iNonloop).Code2(CNT)
                ReDim allPicklists(iNonloop).Displaytext(CNT)
                allPicklists(iNonloop).Count = 0
                ReDim allPicklists(iSalesTaxLoop).Code1(CNT)
                ReDim allPicklists(iSalesTaxLoop).Code2(CNT)
                ReDim allPicklists(iSalesTaxLoop).Displaytext(CNT)
                allPicklists(iSalesTaxLoop).Count = 0

                Dim CNTWork As Integer
                ' The loop runs CNT + 1 times, once per child node in document order, and that is
                ' the order in which entries appear in each list.
                For CNTWork = 0 To CNT
                    ItemRetNode = ItemRet.Item(CNTWork)
                    LoadItemToPicklist(ItemRetNode, iloop, iServiceloop, iNonloop, iSalesTaxLoop)
                Next
                ' Each array is cut to upper bound Count, which keeps Count + 1 slots. With 3
                ' entries the arrays have indexes 0 to 3, with entries at 0 to 2 and an empty slot
                ' at 3. Count itself is unchanged and still gives the number of real entries.
                ReDim Preserve allPicklists(iloop).Code1(allPicklists(iloop).Count)
                ReDim Preserve allPicklists(iloop).Code2(allPicklists(iloop).Count)
                ReDim Preserve allPicklists(iloop).Displaytext(allPicklists(iloop).Count)
                ReDim Preserve allPicklists(iServiceloop).Code1(allPicklists(iServiceloop).Count)
                ReDim Preserve allPicklists(iServiceloop).Code2(allPicklists(iServiceloop).Count)
                ReDim Preserve allPicklists(iServiceloop).Displaytext(allPicklists(iServiceloop).Count)
                ReDim Preserve allPicklists(iNonloop).Code1(allPicklists(iNonloop).Count)
                ReDim Preserve allPicklists(iNonloop).Code2(allPicklists(iNonloop).Count)
                ReDim Preserve allPicklists(iNonloop).Displaytext(allPicklists(iNonloop).Count)
                ReDim Preserve allPicklists(iSalesTaxLoop).Code1(allPicklists(iSalesTaxLoop).Count)
                ReDim Preserve allPicklists(iSalesTaxLoop).Code2(allPicklists(iSalesTaxLoop).Count)
                ReDim Preserve allPicklists(iSalesTaxLoop).Displaytext(allPicklists(iSalesTaxLoop).Count)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds one item record to the picklists chosen by its element name. For the non-tax kinds, an
    ''' entry is Code1 = item name, Code2 = price or percentage, and Displaytext = description, or
    ''' the name when the description is empty. Service and non-inventory items go into their own
    ''' list and also, since bgood stays True, into the general iloop list. Inventory, assembly and
    ''' other-charge items go into the general list only, and sales-tax items go only into the
    ''' sales-tax list. Other element names add nothing, and any exception is absorbed, so
    ''' WalkItemQueryRs continues with the next record.
    ''' </summary>
    Sub LoadItemToPicklist(ByVal OR1 As XmlNode, ByVal iloop As Integer, ByVal iServiceLoop As Integer, ByVal iNonLoop As Integer, ByVal iSalesTaxLoop As Integer)
        If OR1 Is Nothing Then Exit Sub
        Dim bgood As Boolean
        Dim Code1 As String
        Dim Code2 As String
        Dim Displaytext As String
        Dim CNode As XmlNode
        Dim CNode1 As XmlNode
        Dim CNode2 As XmlNode
        Dim Index As Integer
        Try
            bgood = False
            ' Under Option Compare Text this name test ignores case. The tests below are separate
            ' If blocks, so the record's name is compared against each kind in turn.
            If OR1.Name = "ItemServiceRet" Then
                bgood = True
                CNode = OR1.SelectSingleNode("Name")
                If CNode IsNot Nothing Then
                    Code1 = CNode.InnerText
                Else
                    Code1 = ""
                End If
                If Code1 = "Test" Then
                    Dim chk As String
                    chk = ""
                End If
                ' Service prices and descriptions come from SalesAndPurchase (SalesPrice,
                ' SalesDesc) when that element exists, otherwise from SalesOrPurchase (Price,
                ' Desc); with neither, both values are empty.
                CNode1 = OR1.SelectSingleNode("SalesAndPurchase")
                If CNode1 IsNot Nothing Then
                    CNode = CNode1.SelectSingleNode("SalesPrice")

                    If CNode IsNot Nothing Then
                        Code2 = CNode.InnerText
                    Else
                        Code2 = ""
                    End If
                    CNode = CNode1.SelectSingleNode("SalesDesc")

                    If CNode IsNot Nothing Then
                        Displaytext = CNode.InnerText
                    Else
                        Displaytext = ""
                    End If
                Else
                    CNode1 = OR1.SelectSingleNode("SalesOrPurchase")
                    If CNode1 IsNot Nothing Then
                        CNode = CNode1.SelectSingleNode("Price")

                        If CNode IsNot Nothing Then
                            Code2 = CNode.InnerText
                        Else
                            Code2 = ""
                        End If
                        CNode = CNode1.SelectSingleNode("Desc")

                        If CNode IsNot Nothing Then
                            Displaytext = CNode.InnerText
                        Else
                            Displaytext = ""
                        End If
                    Else
                        Displaytext = ""
                        Code2 = ""
                    End If
                End If
                ' The entry goes into the service list at slot Count. Displaytext is replaced by
                ' the name first, so an item named "Labor" with no description is listed as
                ' "Labor", and that substituted text is also what the general list receives below.
                If bgood Then
                    Index = allPicklists(iServiceLoop).Count
                    If Len(Displaytext) = 0 Then Displaytext = Code1
                    allPicklists(iServiceLoop).Code1(Index) = Code1
                    allPicklists(iServiceLoop).Code2(Index) = Code2
                    allPicklists(iServiceLoop).Displaytext(Index) = Displaytext
                    allPicklists(iServiceLoop).Count += 1
                End If
            End If
            If OR1.Name = "ItemNonInventoryRet" Then
                bgood = True
                CNode = OR1.SelectSingleNode("Name")
                If CNode IsNot Nothing Then
                    Code1 = CNode.InnerText
                Else
                    Code1 = ""
                End If
                ' Non-inventory items use the same two-way lookup as service items:
                ' SalesAndPurchase first, then SalesOrPurchase.
                CNode1 = OR1.SelectSingleNode("SalesAndPurchase")
                If CNode1 IsNot Nothing Then
                    CNode = CNode1.SelectSingleNode("SalesPrice")

                    If CNode IsNot Nothing Then
                        Code2 = CNode.InnerText
                    Else
                        Code2 = ""
                    End If
                    CNode = CNode1.SelectSingleNode("SalesDesc")

                    If CNode IsNot Nothing Then
                        Displaytext = CNode.InnerText
                    Else
                        Displaytext = ""
                    End If
                Else
                    CNode1 = OR1.SelectSingleNode("SalesOrPurchase")
                    If CNode1 IsNot Nothing Then
                        CNode = CNode1.SelectSingleNode("Price")

                        If CNode IsNot Nothing Then
                            Code2 = CNode.InnerText
                        Else
                            Code2 = ""
                        End If
                        CNode = CNode1.SelectSingleNode("Desc")

                        If CNode IsNot Nothing Then
                            Displaytext = CNode.InnerText
                        Else
                            Displaytext = ""
                        End If
                    Else
                        Displaytext = ""
                        Code2 = ""
                    End If
                End If
                If bgood Then
                    Index = allPicklists(iNonLoop).Count
                    If Len(Displaytext) = 0 Then Displaytext = Code1
                    allPicklists(iNonLoop).Code1(Index) = Code1
                    allPicklists(iNonLoop).Code2(Index) = Code2
                    allPicklists(iNonLoop).Displaytext(Index) = Displaytext
                    allPicklists(iNonLoop).Count += 1
                End If
            End If
            ' Inventory items carry SalesPrice and SalesDesc as direct children of the record
            ' rather than inside a nested block, and they are added only to the general list
            ' below.
            If OR1.Name = "ItemInventoryRet" Then
                bgood = True
                CNode = OR1.SelectSingleNode("Name")
                If CNode IsNot Nothing Then
                    Code1 = CNode.InnerText
                Else
                    Code1 = ""
                End If
                CNode = OR1.SelectSingleNode("SalesPrice")

                If CNode IsNot Nothing Then
                    Code2 = CNode.InnerText
                Else
                    Code2 = ""
                End If
                CNode = OR1.SelectSingleNode("SalesDesc")

                If CNode IsNot Nothing Then
                    Displaytext = CNode.InnerText
                Else
                    Displaytext = ""
                End If
            End If
            ' Assembly items read the same direct SalesPrice and SalesDesc children as inventory
            ' items.
            If OR1.Name = "ItemInventoryAssemblyRet" Then
                bgood = True
                CNode = OR1.SelectSingleNode("Name")
                If CNode IsNot Nothing Then
                    Code1 = CNode.InnerText
                Else
                    Code1 = ""
                End If
                CNode = OR1.SelectSingleNode("SalesPrice")

                If CNode IsNot Nothing Then
                    Code2 = CNode.InnerText
                Else
                    Code2 = ""
                End If
                CNode = OR1.SelectSingleNode("SalesDesc")

                If CNode IsNot Nothing Then
                    Displaytext = CNode.InnerText
                Else
                    Displaytext = ""
                End If
            End If

            ' Other-charge items take Code2 only from SalesOrPurchase/PricePercent, so a charge
            ' without a PricePercent child gets an empty Code2; no SalesAndPurchase block is
            ' consulted for them.
            If OR1.Name = "ItemOtherChargeRet" Then
                bgood = True
                CNode = OR1.SelectSingleNode("Name")
                If CNode IsNot Nothing Then
                    Code1 = CNode.InnerText
                Else
                    Code1 = ""
                End If
                CNode2 = OR1.SelectSingleNode("SalesOrPurchase")
                If CNode2 IsNot Nothing Then
                    CNode = CNode2.SelectSingleNode("PricePercent")

                    If CNode IsNot Nothing Then
                        Code2 = CNode.InnerText
                    Else
                        Code2 = ""
                    End If
                    CNode = CNode2.SelectSingleNode("Desc")

                    If CNode IsNot Nothing Then
                        Displaytext = CNode.InnerText
                    Else
                        Displaytext = ""
                    End If
                Else
                    Displaytext = ""
                    Code2 = ""
                End If

            End If
            ' bgood is True for all five kinds above, so each of them, service and non-inventory
            ' items included, is appended to the general list here.
            If bgood Then
                Index = allPicklists(iloop).Count
                If Len(Displaytext) = 0 Then Displaytext = Code1
                allPicklists(iloop).Code1(Index) = Code1
                allPicklists(iloop).Code2(Index) = Code2
                allPicklists(iloop).Displaytext(Index) = Displaytext
                allPicklists(iloop).Count += 1
            End If
            ' Sales-tax items are handled after the general list, so they never enter it. The Name
            ' becomes Displaytext, and the TaxRate text goes into both Code1 and Code2.
            If OR1.Name = "ItemSalesTaxRet" Then
                bgood = True
                CNode = OR1.SelectSingleNode("Name")
                If CNode IsNot Nothing Then
                    Displaytext = CNode.InnerText
                Else
                    Displaytext = ""
                End If
                Dim TaxDetail As XmlNode
                TaxDetail = OR1.SelectSingleNode("TaxRate")
                If TaxDetail IsNot Nothing Then
                    Dim Msg As String
                    If TaxDetail IsNot Nothing Then
                        Msg = TaxDetail.InnerText
                        Code1 = TaxDetail.InnerText
                        Code2 = TaxDetail.InnerText
                    Else
                        Code1 = ""
                        Code2 = ""
                    End If
                Else
                    Code1 = ""
                    Code2 = ""
                End If
                If bgood Then
                    Index = allPicklists(iSalesTaxLoop).Count
                    ' A tax item without a Name child but with a TaxRate is listed as "Default
                    ' City", with that rate in both codes.
                    If Len(Displaytext) = 0 Then Displaytext = "Default City"
                    allPicklists(iSalesTaxLoop).Code1(Index) = Code1
                    allPicklists(iSalesTaxLoop).Code2(Index) = Code2
                    allPicklists(iSalesTaxLoop).Displaytext(Index) = Displaytext
                    allPicklists(iSalesTaxLoop).Count += 1
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
End Module
