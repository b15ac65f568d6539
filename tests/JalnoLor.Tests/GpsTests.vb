Imports JalnoLor

''' <summary>
''' The GPS window (frnGPS) reading NMEA sentences as its serial port delivers them, under Xvfb.
''' </summary>
<Collection("JalnoLor windows")>
Public Class GpsTests

    <Fact>
    Public Sub AGgaSentenceWithMinutesBelowTen_ShowsItsDecimalDegrees()
        Using gps As New frnGPS
            gps.ParseRawData("$GPGGA,123519,4803.500,N,01131.000,W,1,08,0.9,545.4,M,46.9,M,,*47" & vbCrLf)

            Assert.Equal(48.058333, CDbl(gps.txtLat.Text), 5)
            Assert.Equal(-11.516667, CDbl(gps.txtLon.Text), 5)
        End Using
    End Sub

End Class
