' Finds a GPS receiver on the serial ports, reads NMEA text from it and uses the first $GPGGA
' position it parses as the start of a Google Maps directions page shown in the embedded browser.
' GetDirections drives the port scan and calls ParseRawData on each chunk it reads. ParseRawData
' updates the shared fields Lat, Lon, iLat, iLon and iTimesCaptured, and the fix count ends the
' read loop. GetDirections then turns the degrees-and-minutes values into decimal text to build
' the URL.
Option Compare Text
Imports System.IO.Ports

Friend Class frmBrowser
    Public Lat As String
    Public Lon As String
    ''' <summary>
    ''' Running sums of the numeric latitude and longitude fields parsed so far. The read loop stops
    ''' after one capture, so in a single call they normally hold one raw ddmm.mmmm value.
    ''' </summary>
    Private iLon As Single
    Private iLat As Single
    ''' <summary>
    ''' Number of sentences whose latitude and longitude were both numeric. GetDirections stops
    ''' reading once this reaches 1.
    ''' </summary>
    Private iTimesCaptured As Integer
    ''' <summary>
    ''' Seconds spent in the read loop, which caps that loop at 30 passes.
    ''' </summary>
    Private iSeconds As Integer = 0
    Private Sub frmBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Public Sub GetDirections(ByVal sTo As String)
        Dim iCount As Integer
        Dim bRead As Boolean = False
        Try
            Dim Ports As String() = SerialPort.GetPortNames()
            ' UBound gives -1 for an empty array, so after the +1 below iCount is the number of
            ' ports, and 0 when there are none.
            iCount = UBound(Ports)
            Me.Text = "Status: Checking for GPS on Serial Ports."
            Application.DoEvents()
            iCount = iCount + 1
            Me.Text = "Status: " & iCount & " Serial Ports found."
            For i As Integer = 0 To UBound(Ports)
                Me.SerialPort1.PortName = Ports(i)
                Try
                    Me.SerialPort1.Open()
                Catch ex As Exception
                    MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Close other software that may be using the port")
                    Me.Text = ex.StackTrace & " - " & ex.Message & " on " & Ports(i)
                End Try
                Me.Text = "Status: Checking " & Ports(i)
                Application.DoEvents()
                ' Waits up to one second while pumping UI messages. It leaves early if Lat already
                ' holds more than five characters.
                Dim EndTime As Date = DateAdd(DateInterval.Second, 1, Now)
                While EndTime > Now
                    Application.DoEvents()
                    If Len(Lat) > 5 Then
                        Exit While
                    End If
                End While
                ' Any text at all marks the port as the GPS. The first port that returns data is
                ' kept open and the scan stops.
                Dim sData As String = Me.SerialPort1.ReadExisting()
                If Len(sData) > 0 Then
                    bRead = True
                    Me.Text = "Status: Connected to " & Ports(i)
                    Application.DoEvents()
                    ' Reads once a second and parses each non-empty chunk. It ends after one fix
                    ' is captured or after 30 passes.
                    While iTimesCaptured < 1 And iSeconds < 30
                        Dim sVal As Integer = 30 - iSeconds
                        Me.Text = "Status: Reading Data on " & Ports(i) & " - Timeout in " & sVal & " seconds."
                        Application.DoEvents()
                        EndTime = DateAdd(DateInterval.Second, 1, Now)
                        While EndTime > Now
                            Application.DoEvents()
                        End While
                        Dim sNewData As String
                        Try
                            sNewData = Me.SerialPort1.ReadExisting()
                        Catch ex As Exception
                            sNewData = ""
                        End Try
                        If Len(sNewData) > 0 Then
                            ParseRawData(sNewData)
                        End If
                        iSeconds += 1
                    End While
                    Exit For
                Else
                    Me.SerialPort1.Close()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Error with Serial Port")
        End Try
        If bRead = False Then
            If iCount < 1 Then
                Me.Text = "Status: No Ports found."
                Application.DoEvents()
            End If
            Me.Text = "Status: No data recieved on any ports."
            Application.DoEvents()
        End If
        ' The Single becomes its string form, for example 4807.038 gives "4807.038".
        Lat = iLat
        Dim sSplit() As String = Split(Lat, ".", , CompareMethod.Text)
        Dim sLat1 As Single
        Dim sLat2 As Single = 0
        Dim sLat3 As String
        Dim sLat4 As Single = 0
        ' The length of the integer part decides how many leading digits are degrees, and the last
        ' two digits are whole minutes. For example "4807" gives degrees 48 and minutes 7.
        Select Case Len(sSplit(0))
            Case 3
                sLat1 = CInt(Mid(sSplit(0), 1, 1))
                sLat2 = CInt(Mid(sSplit(0), 2))
            Case 4
                sLat1 = CInt(Mid(sSplit(0), 1, 2))
                sLat2 = CInt(Mid(sSplit(0), 3))
            Case 5
                sLat1 = CInt(Mid(sSplit(0), 1, 3))
                sLat2 = CInt(Mid(sSplit(0), 4))
            Case Else
                sLat1 = 0
                sLat2 = 0
        End Select
        If UBound(sSplit) > 0 Then
            sLat4 = sSplit(1)
        End If
        ' Worked trace: minutes 7 and fraction "038" (38 as a Single) give "738". That divided by
        ' 60 is 12.3, the dot is dropped to give "123", and Lat becomes "48.123".
        sLat3 = sLat2.ToString & sLat4.ToString
        sLat2 = sLat3
        sLat2 = sLat2 / 60
        sLat3 = sLat2.ToString
        sLat3 = Replace(sLat3, ".", "", , , CompareMethod.Text)
        Lat = sLat1.ToString & "." & sLat3
        Lon = iLon
        sSplit = Split(Lon, ".", , CompareMethod.Text)
        Dim sLon1 As Single
        Dim sLon2 As Single = 0
        Dim sLon3 As String
        Dim sLon4 As Single = 0
        Select Case Len(sSplit(0))
            Case 3
                sLon1 = CInt(Mid(sSplit(0), 1, 1))
                sLon2 = CInt(Mid(sSplit(0), 2))
            Case 4
                sLon1 = CInt(Mid(sSplit(0), 1, 2))
                sLon2 = CInt(Mid(sSplit(0), 3))
            Case 5
                sLon1 = CInt(Mid(sSplit(0), 1, 3))
                sLon2 = CInt(Mid(sSplit(0), 4))
            Case Else
                sLon1 = 0
                sLon2 = 0
        End Select
        If UBound(sSplit) > 0 Then
            sLon4 = sSplit(1)
        End If
        sLon3 = sLon2.ToString & sLon4.ToString
        sLon2 = sLon3
        sLon2 = sLon2 / 60
        sLon3 = sLon2.ToString
        sLon3 = Replace(sLon3, ".", "", , , CompareMethod.Text)
        ' A minus sign is always put in front of the longitude, and no hemisphere letter is read
        ' from the sentence.
        Lon = "-" & sLon1.ToString & "." & sLon3
        ' Escapes & and # and turns spaces into +, so the destination stays a single query value.
        sTo = Replace(sTo, "&", "%26")
        sTo = Replace(sTo, "#", "%23")
        sTo = Replace(sTo, " ", "+", , , CompareMethod.Text)
        ' With no fix, iLat is 0 and Lat works out to "0.0". That compares equal to 0, so the
        ' fixed start address is used.
        If Lat = 0 Then
            Me.WebBrowser1.Navigate("http://maps.google.com/maps?f=d&hl=en&geocode=&time=&date=&ttype=&saddr=100+Sample+Road+Springfield+ST+00000&daddr=" & sTo)
        Else
            Me.WebBrowser1.Navigate("http://maps.google.com/maps?f=d&hl=en&geocode=&time=&date=&ttype=&saddr=" & Lat & "," & Lon & "&daddr=" & sTo)
        End If

    End Sub
    Public Sub ParseRawData(ByVal sRaw As String)
        Dim sStr As String = sRaw
        Dim sSplit() As String = Split(sStr, ",", , CompareMethod.Text)
        Dim sType As String
        Dim sNewLat As String = ""
        Dim sNewLon As String = ""
        Dim sSignal As String
        Try
            ' Stopping at UBound - 9 keeps i + 8 in range. A chunk with fewer than ten fields is
            ' never searched.
            For i As Integer = 0 To UBound(sSplit) - 9

                If sSplit(i).Contains("$GPGGA") = True Then
                    sNewLat = sSplit(i + 2)
                    sNewLon = sSplit(i + 4)
                    sSignal = sSplit(i + 7)
                    sType = sSplit(i + 8)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        ' The raw value is stored only when it is longer than five characters, and that length is
        ' what the one-second port wait checks.
        If Len(sNewLon) > 5 Then
            Lon = sNewLon
        End If
        If Len(sNewLat) > 5 Then
            Lat = sNewLat
        End If

        ' Empty strings are not numeric, so a chunk without a usable $GPGGA sentence leaves the
        ' sums and the fix count unchanged.
        If IsNumeric(sNewLon) And IsNumeric(sNewLat) Then
            iLat = iLat + CSng(sNewLat)
            iLon = iLon + CSng(sNewLon)
            iTimesCaptured = iTimesCaptured + 1
        End If

    End Sub

    ''' <summary>
    ''' Opens directions between two fixed addresses and does not use GPS data.
    ''' </summary>
    Private Sub LastLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastLocationToolStripMenuItem.Click
        Me.WebBrowser1.Navigate("http://maps.google.com/maps?f=d&hl=en&geocode=&time=&date=&ttype=&saddr=100+Sample+Road+Springfield+ST+00000&daddr=200+Example+Avenue+Riverton+ST+00001")
    End Sub
End Class
