' Reads NMEA text from whichever serial port first yields data, takes latitude, longitude,
' satellite count, HDOP and elevation from $GPGGA sentences, and shows them in the form's text
' boxes. GetLatitudeLongitude drives the work: it probes each port, then polls the chosen port
' about once a second and hands each chunk to ParseRawData. ParseRawData converts the fix for
' display and, when the two TextChanged handlers have tagged the satellite and HDOP boxes as good,
' adds the raw ddmm.mmmm values to running sums. After enough good readings or a timeout, the sums
' are averaged and converted to decimal degrees. Form fields carry the sums, counters and
' early-accept flag between these methods, and the buttons change them while the polling loop
' pumps events.
Option Compare Text

Friend Class frnGPS
    Dim getdata As Boolean
    ''' <summary>
    ''' Holds decimal degrees after conversion; other methods treat a length over five characters as
    ''' a real fix and the placeholder "0" as none.
    ''' </summary>
    Public Lat As String
    Public Lon As String
    ''' <summary>
    ''' Running sums of raw ddmm.mmmm values from accepted readings, divided by iTimesCaptured at
    ''' the end of GetLatitudeLongitude.
    ''' </summary>
    Dim iLon As Single
    Dim iLat As Single
    ''' <summary>
    ''' iTimesCaptured and iElevation are reset at the start of each
    ''' GetLatitudeLongitude call on the same form.
    ''' </summary>
    Dim iTimesCaptured As Integer
    ''' <summary>
    ''' Set by Button2 while the polling loop pumps events; the loop then returns the values
    ''' currently shown instead of an average.
    ''' </summary>
    Dim AcceptEarly As Boolean = False
    ''' <summary>
    ''' Counts polling passes of roughly one second each; reaching 60 ends the reading loop.
    ''' </summary>
    Dim iSeconds As Integer = 0
    Public Elevation As String
    ''' <summary>
    ''' A smoothed elevation, not a sum; see the averaging step in ParseRawData.
    ''' </summary>
    Dim iElevation As Single

    Private Sub frnGPS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If SerialPort1.IsOpen Then
            ' Releases the port that GetLatitudeLongitude leaves open after a successful read.
            SerialPort1.Close()
        End If
    End Sub

    Public Sub CloseGPS()
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If
    End Sub

    Private Sub frnGPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AcceptEarly = False
    End Sub

    ''' <summary>
    ''' Blocks the caller but keeps the UI live through Application.DoEvents, so the buttons and
    ''' TextChanged handlers run during the wait. MinReadings is both the count of accepted readings
    ''' needed and the progress bar maximum. Returns "lat_lon_elevation".
    ''' </summary>
    Function GetLatitudeLongitude(Optional ByVal MinReadings As Integer = 25) As String
        Dim iPort As Integer
        Dim gotdata As Boolean = False
        Dim iTry As Integer = 1
        ' Clears state from any earlier call on the same form so sums and counts start fresh.
        AcceptEarly = False
        iSeconds = 0
        iTimesCaptured = 0
        iLat = 0
        iLon = 0
        iElevation = 0

TrySerialportsAgain:
        ' iTry starts at 1 and is raised before each pass, so passes run with 2, 3, 4 and 5 and
        ' the port scan happens at most four times.
        iTry += 1

        Try
            Me.Label4.Text = "Valid Readings (" & MinReadings & " Minimum)"
            Me.Lat = "0"
            Me.Lon = "0"
            Me.Button1.Enabled = True


            Me.ProgressBar1.Maximum = MinReadings
            Dim Ports() As String = IO.Ports.SerialPort.GetPortNames
            iPort = UBound(Ports)

            lblStatus.Text = "Status: Checking for GPS on Serial Ports."
            Application.DoEvents()


            ' UBound of an empty name array is -1, so after adding 1 iPort is the port count, and
            ' 0 when none exist.
            iPort = iPort + 1
            lblStatus.Text = "Status: " & iPort & " Serial Ports found."


            Dim X As Integer
            For X = 0 To UBound(Ports)
                ' One SerialPort object is reused for every candidate, and its PortName cannot be
                ' changed while it is open.
                If SerialPort1.IsOpen Then SerialPort1.Close()
                SerialPort1.PortName = Ports(X)
                Try
                    SerialPort1.Open()
                Catch ex As Exception
                    lblStatus.Text = ex.StackTrace & " - " & ex.Message & " on " & Ports(X)
                    ' A port that fails to open is skipped; its error text stays in the status
                    ' label until the next update.
                    GoTo NextPort
                End Try

                lblStatus.Text = "Status: Checking " & Ports(X)
                Application.DoEvents()

                ' Gives the device one second to fill the receive buffer; a port counts as the GPS
                ' if any text at all has arrived by then.
                Dim dExpireTime As Date = DateAdd(DateInterval.Second, 1, Now)
                Do While dExpireTime > Now
                    Application.DoEvents()
                    If Len(Lat) > 5 Then Exit Do
                Loop

                Dim sData As String = SerialPort1.ReadExisting
                If Len(sData) > 0 Then
                    gotdata = True

                    lblStatus.Text = "Status: Connected to " & Ports(X)
                    Application.DoEvents()

                    ' Each pass waits about a second, reads what arrived and parses it.
                    ' ParseRawData accepts at most one reading per chunk, so at least MinReadings
                    ' passes are needed; with the default 25 and one good sentence per second the
                    ' loop ends after about 25 seconds.
                    Do Until ((iTimesCaptured >= MinReadings) Or (iSeconds >= 60))
                        If AcceptEarly = True Then
                            ' This return carries latitude, longitude and the elevation part,
                            ' as returned elsewhere.
                            Return txtLat.Text & "_" & txtLon.Text & "_" & txtElevation.Text
                        End If

                        ' Button1 sets iSeconds to 1, so pressing it moves the countdown back to
                        ' 59 seconds.
                        Dim SecsToGo As Integer = 60 - iSeconds
                        lblStatus.Text = "Status: Reading Data on " & Ports(X) & " - Timeout in " & SecsToGo & " seconds."
                        Application.DoEvents()

                        dExpireTime = DateAdd(DateInterval.Second, 1, Now)
                        Do While dExpireTime > Now
                            Application.DoEvents()
                        Loop

                        iSeconds = iSeconds + 1

                        Dim strBytes As String
                        Try
                            ' A read failure is treated as an empty chunk so polling continues.
                            strBytes = SerialPort1.ReadExisting
                        Catch ex As Exception
                            strBytes = ""
                        End Try

                        Try
                            If Len(strBytes) > 0 Then
                                ParseRawData(strBytes)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            If AcceptEarly = True Then
                                ' Empty boxes become "0" so none of the three returned parts is
                                ' empty.
                                If Len(txtLat.Text) = 0 Then txtLat.Text = "0"
                                If Len(txtLon.Text) = 0 Then txtLon.Text = "0"
                                If Len(txtElevation.Text) = 0 Then txtElevation.Text = "0"

                                Return txtLat.Text & "_" & txtLon.Text & "_" & txtElevation.Text
                            End If
                        Catch ex As Exception
                            Return "0_0_0"
                        End Try

                    Loop
                    Me.Button1.Enabled = False

                    If iTimesCaptured >= MinReadings Then

                        ' Averaging is done on the raw ddmm.mmmm values and converted below. With
                        ' too few readings both become 0, which the conversion below leaves as 0
                        ' degrees.
                        iLon = iLon / iTimesCaptured
                        iLat = iLat / iTimesCaptured
                    Else
                        iLat = 0
                        iLon = 0
                    End If

                    ' Stops at the first port that gave data and leaves it open; CloseGPS or form
                    ' closing releases it.
                    GoTo GotIt
                End If
                ' Ports that gave no data are closed before the next candidate is tried.
                SerialPort1.Close()
NextPort:
            Next

GotIt:
        Catch ex As Exception
            ' Errors are shown but not rethrown; control falls to the gotdata check, which may
            ' start another scan.
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Error with Serial Port")
        End Try

        If Not gotdata = True Then
            If iPort < 1 Then
                lblStatus.Text = "Status: No Ports found."
                Application.DoEvents()
            End If
            If iTry < 5 Then
                GoTo TrySerialportsAgain
            Else
                lblStatus.Text = "Status: No data recieved on any ports."
                Application.DoEvents()

            End If

        Else
            ' iSeconds reaches 60 only when the loop ran out of time rather than reaching
            ' MinReadings.
            If iSeconds > 59 Then
                lblStatus.Text = "Status: Not enough valid readings before timeout."
                Application.DoEvents()
            End If
        End If

        Dim iDregrees As Single
        Dim iMinutes As Single

        ' The Single average becomes a string by implicit conversion; a period is appended before
        ' splitting so arrLat(1) exists even with no fraction.
        Me.Lat = iLat
        Dim arrLat() As String
        arrLat = Split(Me.Lat & ".", ".")

        ' The integer part's length picks the degree digits: 3 gives one, 4 gives two, 5 gives
        ' three, and the last two digits are whole minutes. Any other length yields 0 degrees and
        ' 0 minutes.
        Select Case Len(arrLat(0))
            Case 3
                iDregrees = CInt(Mid(arrLat(0), 1, 1))
                iMinutes = CInt(Mid(arrLat(0), 2))
            Case 4
                iDregrees = CInt(Mid(arrLat(0), 1, 2))
                iMinutes = CInt(Mid(arrLat(0), 3))
            Case 5
                iDregrees = CInt(Mid(arrLat(0), 1, 3))
                iMinutes = CInt(Mid(arrLat(0), 4))

            Case Else
                iDregrees = 0
                iMinutes = 0

        End Select

        Try
            ' When the average is 0 or a whole number it has no fractional part. A period is
            ' appended before each split, so arrLat(1) is then empty and the minutes are whole.
            Dim iMinutesLat As String = (iMinutes.ToString & "." & arrLat(1))
            iMinutesLat = (iDregrees + CDbl(iMinutesLat) / 60).ToString

            Me.Lat = iMinutesLat

            ' Same conversion for longitude. For 12311.12 the integer part has five digits, so
            ' degrees are 123 and minutes 11.12; 11.12 / 60 = 0.18533, giving -123.18533.
            Me.Lon = iLon
            arrLat = Split(Me.Lon & ".", ".")
            Select Case Len(arrLat(0))
                Case 3
                    iDregrees = CInt(Mid(arrLat(0), 1, 1))
                    iMinutes = CInt(Mid(arrLat(0), 2))
                Case 4
                    iDregrees = CInt(Mid(arrLat(0), 1, 2))
                    iMinutes = CInt(Mid(arrLat(0), 3))
                Case 5
                    iDregrees = CInt(Mid(arrLat(0), 1, 3))
                    iMinutes = CInt(Mid(arrLat(0), 4))

                Case Else
                    iDregrees = 0
                    iMinutes = 0

            End Select

            iMinutesLat = (iMinutes.ToString & "." & arrLat(1))
            ' The E/W field is not read, so the longitude is always given a minus sign, matching
            ' ParseRawData.
            Me.Lon = (0 - (iDregrees + CDbl(iMinutesLat) / 60)).ToString

            Me.Elevation = iElevation.ToString

        Catch ex As Exception

        End Try

        Return Me.Lat & "_" & Me.Lon & "_" & Me.Elevation


    End Function

    Function GetLat() As String
        Try
            ' A value longer than five characters is returned at once. Otherwise Lat is reset to
            ' "0" and events are pumped for up to 10 seconds, giving ParseRawData a chance to
            ' store a longer value.
            If Len(Me.Lat) > 5 Then
                Return Me.Lat
            End If
            getdata = True

            Dim dExpireTime As Date = DateAdd(DateInterval.Second, 10, Now)
            Me.Lat = "0"
            dExpireTime = DateAdd(DateInterval.Second, 10, Now)
            Do While dExpireTime > Now
                getdata = True
                Application.DoEvents()
                If Len(Me.Lat) > 5 Then Exit Do
            Loop
            Return Me.Lat

        Catch ex As Exception
            Return Me.Lat
        End Try


    End Function


    ''' <summary>
    ''' Works like GetLat but waits only 5 seconds and only while the port is open; with it closed,
    ''' "0" comes back straight away.
    ''' </summary>
    Function GetLon() As String
        Try
            If Len(Me.Lon) > 5 Then
                Return (Me.Lon)
            End If
            getdata = True

            Dim dExpireTime As Date = DateAdd(DateInterval.Second, 5, Now)
            Me.Lon = "0"

            If SerialPort1.IsOpen() Then
                Do While dExpireTime > Now
                    Application.DoEvents()
                    getdata = True
                    If Len(Me.Lon) > 5 Then Exit Do
                Loop
            End If
            Return Me.Lon
        Catch ex As Exception

        End Try

    End Function

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

    End Sub

    ''' <summary>
    ''' Called once per polled chunk; updates the display from the first $GPGGA sentence found and,
    ''' when the quality tags allow, adds the raw fix to the running sums.
    ''' </summary>
    Sub ParseRawData(ByVal sRaw As String)

        Dim sData As String = sRaw
        Dim arrDatagrams() As String = Split(sData, ",")
        Dim sHDOP, sElevation As String
        Dim Lat As String = "", Lon As String = "", Satellites As String

        Try
            ' Commas are split without separating sentences, so a chunk with several sentences
            ' becomes one field list. Stopping nine fields before the end keeps every offset up to
            ' i + 9 in range. Offsets follow the GGA layout: 2 latitude, 4 longitude, 7
            ' satellites, 8 HDOP, 9 altitude.
            For i As Integer = 0 To UBound(arrDatagrams) - 9
                If arrDatagrams(i).Contains("$GPGGA") Then

                    Lat = arrDatagrams(i + 2)
                    Lon = arrDatagrams(i + 4)
                    Satellites = arrDatagrams(i + 7)
                    sHDOP = arrDatagrams(i + 8)

                    ' Setting these texts fires the TextChanged handlers at once, which set the
                    ' Tag flags checked further down in this same call; unchanged text leaves the
                    ' earlier tag in place.
                    txtSatellites.Text = Satellites
                    txtHDOP.Text = sHDOP

                    sElevation = arrDatagrams(i + 9)
                    txtElevation.Text = sElevation
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try

        Try
            ' A length over five filters empty or partial fields; otherwise the boxes show "0".
            If (Len(Lat) > 5) And (Len(Lon) > 5) Then
                Me.Lat = Lat
                Me.Lon = Lon

                Dim iDregrees As Single
                Dim iMinutes As Single

                Dim arrLat() As String = Split(Me.Lat, ".")
                ' Degrees are the digits before the last two of the integer part. For 4916.45,
                ' degrees are 49 and minutes are "16" & "." & "45" = 16.45. Then 16.45 / 60 = 0.2741667,
                ' and added to the degrees the result is 49.2741667. The split and CDbl assume
                ' the current culture writes decimals with a period.
                Select Case Len(arrLat(0))
                    Case 3
                        iDregrees = CInt(Mid(arrLat(0), 1, 1))
                        iMinutes = CInt(Mid(arrLat(0), 2))
                    Case 4
                        iDregrees = CInt(Mid(arrLat(0), 1, 2))
                        iMinutes = CInt(Mid(arrLat(0), 3))
                    Case 5
                        iDregrees = CInt(Mid(arrLat(0), 1, 3))
                        iMinutes = CInt(Mid(arrLat(0), 4))

                    Case Else
                        iDregrees = 0
                        iMinutes = 0

                End Select

                Dim iMinutesLat As String = (iMinutes.ToString & "." & arrLat(1))
                iMinutesLat = (iDregrees + CDbl(iMinutesLat) / 60).ToString

                Me.Lat = iMinutesLat

                ' Longitude goes through the same degree and minute split as latitude above.
                arrLat = Split(Me.Lon, ".")

                Select Case Len(arrLat(0))
                    Case 3
                        iDregrees = CInt(Mid(arrLat(0), 1, 1))
                        iMinutes = CInt(Mid(arrLat(0), 2))
                    Case 4
                        iDregrees = CInt(Mid(arrLat(0), 1, 2))
                        iMinutes = CInt(Mid(arrLat(0), 3))
                    Case 5
                        iDregrees = CInt(Mid(arrLat(0), 1, 3))
                        iMinutes = CInt(Mid(arrLat(0), 4))

                    Case Else
                        iDregrees = 0
                        iMinutes = 0

                End Select

                iMinutesLat = (iMinutes.ToString & "." & arrLat(1))
                iMinutesLat = (iDregrees + CDbl(iMinutesLat) / 60).ToString
                Me.Lon = "-" & iMinutesLat
                txtLon.Text = Me.Lon
                txtLat.Text = Me.Lat
                txtElevation.Text = sElevation

            Else
                txtLon.Text = "0"
                txtLat.Text = "0"
                txtElevation.Text = "0"
            End If

        Catch ex As Exception

        End Try

        ' Lat and Lon here are the local raw strings, not the converted fields, so the sums stay
        ' in ddmm.mmmm.
        If IsNumeric(Lon) And (IsNumeric(Lat)) Then
            ' Both tags are "1" only when satellites exceed 3 and HDOP is below 4.0; Option
            ' Compare Text makes these comparisons case-insensitive.
            If (txtSatellites.Tag = "1") And (txtHDOP.Tag = "1") Then

                Me.iLat += Lat
                Me.iLon += Lon

                If IsNumeric(sElevation) Then
                    ' The first value seeds the average: 100 gives (100 + 100) / 2 = 100, then a
                    ' reading of 110 gives (100 + 110) / 2 = 105, so each new reading carries half
                    ' the weight.
                    If iElevation = 0 Then iElevation = sElevation
                    iElevation += sElevation
                    iElevation = iElevation / 2
                    txtElevation.Text = iElevation

                End If

                ' Raised at most once per call, and the loop stops at MinReadings, so the bar
                ' value stays within its maximum.
                iTimesCaptured += 1
                Me.ProgressBar1.Value = iTimesCaptured
                txtReadings.Text = iTimesCaptured
            End If

        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHDOP.TextChanged
        If Len(txtHDOP.Text) > 0 Then
            Dim iHDOP As Single = CSng(txtHDOP.Text)
            ' HDOP below 4.0 marks the fix as precise enough to be averaged.
            If iHDOP < 4.0 Then
                txtHDOP.BackColor = Color.LightGreen
                txtHDOP.Tag = "1"
            Else
                txtHDOP.BackColor = Color.Pink
                txtHDOP.Tag = "0"
            End If
        End If

    End Sub

    Private Sub txtSatellites_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSatellites.TextChanged
        If Len(txtSatellites.Text) > 0 Then
            Dim iSatellites As Integer = CInt(txtSatellites.Text)

            ' At least four satellites are required for a reading to count.
            If iSatellites > 3 Then
                txtSatellites.BackColor = Color.LightGreen
                txtSatellites.Tag = "1"
            Else
                txtSatellites.BackColor = Color.Pink
                txtSatellites.Tag = "0"
            End If

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Resets the elapsed count, extending the running timeout to 59 more seconds.
        iSeconds = 1


    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Read by the polling loop on its next check, which then returns the displayed values.
        AcceptEarly = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub
End Class
