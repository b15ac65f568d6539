' Drives one shared camera and two tag readers for the form `frmxml`. `StartCameraPreview` places
' `CameraBox` over the bounds of image slot `index` and streams a live preview into it.
' `CaptureFrame` starts a preview if none is running, grabs a frame, copies it into that slot and
' reloads the form. `EndPreview` hides the box and stops the preview. `m_Camera` and
' `m_Previewing` carry state between these calls, and any error clears `m_Camera` so the next call
' builds a new camera. `GetBarcode` and `GetRFID` each create a fresh reader and return the last
' value read, or an empty string.
Option Compare Text
Imports Intel.Healthcare
Imports Intel.Healthcare.Device

Module CameraMod
    Private m_Camera As Camera

    Private m_Previewing As Boolean

    Private OP As New CameraOptions

    Public Sub StartCameraPreview(ByVal index As Integer, ByVal AutoCaptureTime As Integer, ByVal Timeout As Integer)

        ' create camera object
        Try
            ' The old picture is cleared and `DoEvents` lets the form repaint before the box is
            ' moved over the target slot.
            frmxml.CameraBox.Image = Nothing
            System.Windows.Forms.Application.DoEvents()
            frmxml.CameraBox.Top = frmxml.aImage(index).rect.Y
            frmxml.CameraBox.Left = frmxml.aImage(index).rect.X
            frmxml.CameraBox.Width = frmxml.aImage(index).rect.Width
            frmxml.CameraBox.Height = frmxml.aImage(index).rect.Height
            frmxml.CameraBox.Parent = frmxml.Panel1
            System.Windows.Forms.Application.DoEvents()
            frmxml.CameraBox.Visible = True
            frmxml.CameraBox.SendToBack()
            ' The camera is created only once and then reused across calls, until an error sets it
            ' back to `Nothing`.
            If m_Camera Is Nothing Then m_Camera = New Camera

            ' The preview is drawn into the box's window handle, so the box must already be sized,
            ' placed and parented before this call.
            m_Camera.StartPreview(frmxml.CameraBox.Handle)
            m_Previewing = True
        Catch ex As System.Exception

            frmxml.CameraBox.Visible = False
            m_Camera = Nothing

            MsgBox(ex.StackTrace & " - " & ex.Message)


        End Try
    End Sub

    Public Sub EndPreview()
        Try
            frmxml.CameraBox.Visible = False

            ' If no camera exists yet, or stopping fails, the `Catch` hides the box and discards
            ' the camera, so the next start creates a new one.
            m_Camera.StopPreview()
            m_Previewing = False
        Catch ex As System.Exception

            frmxml.CameraBox.Visible = False

            m_Camera = Nothing

        End Try

    End Sub

    Public Sub CaptureFrame(ByVal index As Integer)

        ' create camera object
        Dim capturedFrame As Frame

        Try
            ' Capture can run without a prior `StartCameraPreview`, because the camera is created
            ' and the preview started here when either is missing.
            If m_Camera Is Nothing OrElse Not m_Previewing Then
                If m_Camera Is Nothing Then m_Camera = New Camera
                System.Windows.Forms.Application.DoEvents()
                m_Camera.StartPreview(frmxml.CameraBox.Handle)
                m_Previewing = True
                System.Windows.Forms.Application.DoEvents()
            End If

            ' capture image
            m_Camera.CaptureFrame()

            System.Windows.Forms.Application.DoEvents()
            ' Each capture adds to `Frames`, so index `Count - 1` selects the newest frame; with
            ' three frames it takes index 2.
            capturedFrame = m_Camera.Frames(m_Camera.Frames.Count() - 1)
            System.Windows.Forms.Application.DoEvents()

            frmxml.CameraBox.Visible = False
            System.Windows.Forms.Application.DoEvents()
            ' copy image to the form
            frmxml.aImage(index).Image = DirectCast(capturedFrame.Image.Clone(), Drawing.Image)
            ' An error while copying to `GlobalImage` is swallowed, so the slot image is still
            ' kept and the form still reloads.
            Try
                ' Appending "" turns a `Nothing` directory into an empty string before `UCase`, so
                ' the test matches "Patient" in any letter case.
                If UCase(frmxml.aImage(index).AutoDirectory & "") = "PATIENT" Then
                    frmxml.MyMDIForm.GlobalImage = DirectCast(capturedFrame.Image.Clone(), Drawing.Image)
                End If
            Catch ex As System.Exception

            End Try
            System.Windows.Forms.Application.DoEvents()
            frmxml.PictureLoaded = False
            frmxml.LoadFromStructure(Nothing, "")


            frmxml.CameraBox.Image = Nothing
        Catch ex As HealthcareException
            ' Only `HealthcareException` is caught here; other exception types reach the caller.
            MsgBox(ex.StackTrace & " - " & ex.Message)

            m_Camera = Nothing

            frmxml.CameraBox.Visible = False

            frmxml.CameraBox.Image = Nothing

        End Try
    End Sub

    Public Function GetBarcode() As String
        Dim ret As String = ""
        Try
            ret = ""

            Dim reader As New Device.BarcodeReader
            reader.StartScan()
            ' 5000 is passed as the wait limit; the method goes on to read `Barcodes` whether or
            ' not a code arrived.
            reader.WaitForBarcode(5000)

            Dim barcodeList As Barcodes = reader.Barcodes
            ' Each match overwrites `ret`, so the last barcode in the list is returned, and "" is
            ' returned when the list is empty.
            For Each foundBarcode As Barcode In barcodeList
                Dim b As String = foundBarcode.Value
                ret = b
            Next
        Catch ex As HealthcareException

            MsgBox(ex.StackTrace & " - " & ex.Message)

        End Try
        Return ret
    End Function

    Public Function GetRFID() As String
        Dim ret As String = ""
        Try
            ret = ""

            Dim tagReader As New Device.RfidReader
            tagReader.StartScan()
            tagReader.WaitForTag(5000)

            Dim tags As RfidTags = tagReader.RfidTags
            ' As with barcodes, the last tag's `ToString` text wins, and no tags yields "".
            For Each tag As RfidTag In tags
                Dim b As String = tag.ToString
                ret = b
            Next


        Catch ex As HealthcareException
            MsgBox(ex.StackTrace & " - " & ex.Message)
        End Try
        Return ret
    End Function


End Module
