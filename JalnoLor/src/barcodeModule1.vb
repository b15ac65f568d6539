Imports System.Text

''' <summary>
''' Wraps the ISDC_Rs.dll scanner calls and the BCRPowerControl.dll power calls. Every scanner
''' wrapper stores the DLL result in _ReturnCode, so ReturnCode and ReturnCodeMessage always
''' describe the most recent wrapped scanner call, whichever one it was.
''' </summary>
Module barcodeModule1

    ''' <summary>
    ''' Result of the last ISDC_Rs.dll call made through a wrapper. Every wrapper treats 0 as
    ''' success. The BCR_ power calls never touch it.
    ''' </summary>
    Private _ReturnCode As Short

    ''' <summary>
    ''' Set only when SetupScanner fails, to the failing step (1 to 6, in call order). It is never
    ''' cleared on success, so it can still hold a step number from an earlier run.
    ''' </summary>
    Private _OtherCode As Short
    ' This is the dll function to call to initialize the DLL.
    ' It should be called one time per application.
    Public Declare Function Initialize Lib "ISDC_Rs.dll" (ByVal regkey As StringBuilder, ByVal pStatus As StringBuilder) As Short

    ' This is the dll function to call to get the version of the DLL.
    Public Declare Function GetDllVersion Lib "ISDC_Rs.dll" (ByVal OutPut As StringBuilder, ByRef OutPutLen As Long, ByRef OutPutLenRet As Long) As Short

    ' This is the dll function to call to connect to the barcode scanner.
    Public Declare Function Connect Lib "ISDC_Rs.dll" () As Short

    ' This is the dll function to call after a scan to retrieve the barcode data.
    Public Declare Function GetBarcodeData Lib "ISDC_Rs.dll" (ByVal OutPut As Byte(), ByVal OutPutLen As UInteger, ByRef OutPutLenRet As UInteger) As Short

    ' This is the dll function to call to disconnect to the scanner.
    Public Declare Function Disconnect Lib "ISDC_Rs.dll" () As Short

    ' This is the dll function to call to issue a command to the scanner.
    Public Declare Function ControlCommand Lib "ISDC_Rs.dll" (ByVal InPut As Byte(), ByVal InPutLen As UInteger, ByVal OutPut As Byte(), ByVal OutPutLen As UInteger, ByRef OutPutLenRet As UInteger) As Short

    ' This is the dll function to call to setup the scanner.
    Public Declare Function SetupWrite Lib "ISDC_Rs.dll" (ByVal InPut As Byte(), ByVal InPutLen As UInteger, ByVal OutPut As Byte(), ByVal OutPutLen As UInteger, ByRef OutPutLenRet As UInteger) As Short

    ' This is the dll function to call to initialize the manager.
    ' It must be called before you call any other manager function.
    Public Declare Function BCR_InitLib Lib "BCRPowerControl.dll" () As Integer

    ' This is the dll function to call to get the barcode reader power status.
    Public Declare Function BCR_PowerStatus Lib "BCRPowerControl.dll" (ByRef fPowerStatus As Boolean) As Integer

    ' This is the dll function to call to power up or down the barcode reader.
    Public Declare Function BCR_PowerUp Lib "BCRPowerControl.dll" (ByVal fPowerUp As Boolean) As Integer

    ' This is the dll function to call to release the manager.
    ' It should be called when you are through using manager functions.
    Public Declare Function BCR_ReleaseLib Lib "BCRPowerControl.dll" () As Integer

    Public Declare Function RegisterWindowMessage Lib "user32.dll" (ByVal lpString As String) As UInteger

    Public ReadOnly Property ReturnCode() As Short
        Get
            Return _ReturnCode
        End Get
    End Property

    ''' <summary>
    ''' Read after SetupScanner returns False to find which step stopped it.
    ''' </summary>
    Public Property OtherCode() As Short
        Get
            Return _OtherCode
        End Get
        Set(ByVal Value As Short)

        End Set
    End Property

    ' This property returns a message for the current return code.
    Public Property ReturnCodeMessage() As String
        Get
            ' Codes 5 and 6 are reserved. Anything outside 0 to 12, including negative values,
            ' falls to "Unexpected Error".
            Select Case _ReturnCode
                Case 0
                    Return "No error"
                Case 1
                    Return "Invalid input buffer"
                Case 2
                    Return "Output buffer too small"
                Case 3
                    Return "Registry error, insufficient permissions"
                Case 4
                    Return "Allocation Error"
                Case 5
                    Return "reserved"
                Case 6
                    Return "reserved"
                Case 7
                    Return "DLL not initialized"
                Case 8
                    Return "No device found"
                Case 9
                    Return "Interface port not available"
                Case 10
                    Return "Connection lost"
                Case 11
                    Return "Operation cancelled by user"
                Case 12
                    Return "Internal Error"
                Case Else
                    Return "Unexpected Error"
            End Select
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    ' This function initializes the scanner.
    ' It should be called at the beginning of the application.
    Public Function InitializeScanner() As Boolean
        Dim RegKey As StringBuilder = New StringBuilder("SOFTWARE\CMGSCANNER")
        Dim pStatus As StringBuilder = New StringBuilder("0")
        _ReturnCode = Initialize(RegKey, pStatus)
        Return (_ReturnCode = 0)
    End Function

    ' This function returns the dll version number.
    Public Function GetScannerDllVersion() As String
        Dim OutPut As StringBuilder = New StringBuilder(255)
        Dim OutPutLen As Long = OutPut.Capacity
        Dim OutPutLenRet As Long = 0
        _ReturnCode = GetDllVersion(OutPut, OutPutLen, OutPutLenRet)
        If _ReturnCode = 0 Then
            Return OutPut.ToString()
        Else
            Return ""
        End If
    End Function

    ' This function connects to the scanner.
    Public Function ConnectToScanner() As Boolean
        ' Initialize runs again on every connect. If it fails, its code stays in _ReturnCode and
        ' Connect is not attempted.
        If InitializeScanner() Then
            _ReturnCode = Connect()
            Return (_ReturnCode = 0)
        Else
            Return False
        End If
    End Function

    ' This function gets the barcode of the previous barcode scan.
    Public Function GetBarcodeDataFromScanner() As String
        ' New Byte(500) has 501 elements, but only 500 is passed as the length, so the last
        ' element is never written.
        Dim MyData As Byte() = New Byte(500) {}
        Dim InPut As UInteger = 500
        Dim OutPut As UInteger = 0
        _ReturnCode = GetBarcodeData(MyData, InPut, OutPut)
        If _ReturnCode = 0 Then

            Dim BarcodeData As String = ""
            Dim ByteIndex As Integer
            ByteIndex = 0
            ' OutPut is the byte count returned by the DLL. Only that many bytes are read.
            While ByteIndex < OutPut
                ' Bytes 47 and below are dropped: control characters, space and punctuation up to
                ' '/'. For example, the bytes of "12-34" plus a carriage return give "1234".
                If MyData(ByteIndex) > 47 Then
                    BarcodeData = BarcodeData + Chr(MyData(ByteIndex))
                End If
                ByteIndex = ByteIndex + 1
            End While
            Return BarcodeData
        Else
            ' Failure returns text such as "no barcode 8" rather than an empty string, so callers
            ' cannot detect failure by emptiness.
            Return "no barcode " & _ReturnCode.ToString
        End If
    End Function

    ' This function terminates communication with the scanner.
    Public Function DisconnectFromScanner() As Boolean
        _ReturnCode = Disconnect()
        Return (_ReturnCode = 0)
    End Function

    ' This function sets up the scanner.
    Public Function SetupScanner() As Boolean

        'This may be used to set up the scanner.  
        'As shipped, the scanner is configured for USB.
        'The DLL checks this during Initialize and automatically 
        'sets the scanner for USB if necessary.  However, the code 
        'below provides an example of how to set the scanner;s parameters 
        'if needed.

        'For further ways to set up the scanner, please see your programmers's reference guide.
        ' send reset command
        Dim MyData As Byte() = New Byte(255) {}

        ' The array has 4 elements, but a length of 3 sends only the first three bytes. The
        ' 256-byte reply buffer is passed with a length of 255.
        Dim InPutCommand As UInteger = 3
        Dim InPutData As UInteger = 255
        Dim OutPutCommand(3) As Byte
        Dim OutPut As UInteger = 0
        OutPutCommand(0) = Asc("P")
        OutPutCommand(1) = Asc("@")
        OutPutCommand(2) = &H0

        ' The reset goes through ControlCommand; the settings below go through SetupWrite. Each
        ' step returns at its first failure, and settings already written stay on the scanner.
        _ReturnCode = ControlCommand(OutPutCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode <> 0 Then
            _OtherCode = 1
            Return False
        End If

        ' buz on scan
        OutPutCommand(0) = Asc("s")
        OutPutCommand(1) = Asc("@")
        OutPutCommand(2) = &H1

        ' OutPut is passed ByRef and receives the returned length, so it is cleared before each
        ' call.
        OutPut = 0

        _ReturnCode = SetupWrite(OutPutCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode <> 0 Then
            _OtherCode = 2
            Return False
        End If

        ' disable indicator on good scan
        OutPutCommand(0) = Asc("s")
        OutPutCommand(1) = Asc("A")
        OutPutCommand(2) = &H1

        OutPut = 0

        _ReturnCode = SetupWrite(OutPutCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode <> 0 Then
            _OtherCode = 3
            Return False
        End If

        ' disable inverse video
        OutPutCommand(0) = Asc("s")
        OutPutCommand(1) = Asc("J")
        OutPutCommand(2) = &H1

        OutPut = 0

        _ReturnCode = SetupWrite(OutPutCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode <> 0 Then
            _OtherCode = 4
            Return False
        End If

        ' enable communication beep
        OutPutCommand(0) = Asc("s")
        OutPutCommand(1) = Asc("K")
        OutPutCommand(2) = &H1

        OutPut = 0

        _ReturnCode = SetupWrite(OutPutCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode <> 0 Then
            _OtherCode = 5
            Return False
        End If

        ' program continuous read timeout

        ' start command
        Dim StartCommand(4) As Byte
        ' StartCommand holds 5 bytes, but InPutCommand = 4 sends only the first four.
        StartCommand(0) = Asc("c")
        StartCommand(1) = &H80
        StartCommand(2) = &H7
        StartCommand(3) = &HD0

        InPutCommand = 4  ' includes start command

        OutPut = 0

        ' write read
        _ReturnCode = SetupWrite(StartCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode <> 0 Then
            _OtherCode = 6
            Return False
        End If

        Return True

    End Function

    ' This function triggers the scanner.
    ' It does not wait for a barcode read.
    ' You can call GetBarcodeDataFromScanner wait for the read or call it again
    ' periodically until you have a barcode.

    Public Function TriggerScanner() As String
        ' Same 3-byte send and 255-byte reply buffer as SetupScanner. Returns "" on failure, with
        ' the code in ReturnCode.
        Dim OutPutCommand(3) As Byte

        OutPutCommand(0) = Asc(" ")
        OutPutCommand(1) = Asc("@")
        OutPutCommand(2) = &H1
        Dim InPutCommand As UInteger
        InPutCommand = 3
        Dim InPutData As UInteger
        InPutData = 255
        Dim MyData As Byte() = New Byte(255) {}
        Dim OutPut As UInteger
        OutPut = 0

        _ReturnCode = ControlCommand(OutPutCommand, InPutCommand, MyData, InPutData, OutPut)

        If _ReturnCode = 0 Then
            Return "Scanner is ON"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns "ON", "OFF" or "Undetected". "Undetected" means the status call or the power call
    ''' returned nonzero. Power is changed only when the reader reads as off. BCR_ results are not
    ''' stored in _ReturnCode.
    ''' </summary>
    Public Function PowerUpBarcode() As String

        Dim fPowerStatus As Boolean
        Dim LastStatus As String
        LastStatus = "Undetected"
        fPowerStatus = False
        ' read power status
        If BCR_PowerStatus(fPowerStatus) = 0 Then
            ' toggle only if current power is off
            If fPowerStatus = False Then

                ' Flips False to True, so this call requests power up.
                fPowerStatus = Not (fPowerStatus)
                ' power up or down
                If BCR_PowerUp(fPowerStatus) = 0 Then
                    ' new power status
                    If fPowerStatus = True Then
                        LastStatus = "ON"
                    Else
                        LastStatus = "OFF"
                    End If
                End If

            Else
                LastStatus = "ON"
            End If
        End If

        Return LastStatus

    End Function
    ' This function powers the barcode reader down if it is on.

    Public Function PowerDownBarcode() As String

        ' Mirror of PowerUpBarcode. Power is changed only when the reader reads as on, and
        ' "Undetected" again means a BCR_ call returned nonzero.
        Dim fPowerStatus As Boolean
        Dim LastStatus As String
        LastStatus = "Undetected"
        fPowerStatus = True
        ' read power status
        If BCR_PowerStatus(fPowerStatus) = 0 Then
            ' toggle only if current power is on
            If fPowerStatus = True Then

                ' Flips True to False, so this call requests power down.
                fPowerStatus = Not (fPowerStatus)
                ' power up or down
                If BCR_PowerUp(fPowerStatus) = 0 Then
                    ' new power status
                    If fPowerStatus = True Then
                        LastStatus = "ON"
                    Else
                        LastStatus = "OFF"
                    End If
                End If


            Else

                LastStatus = "OFF"

            End If

        End If

        Return LastStatus
    End Function

    ''' <summary>
    ''' The BCR_InitLib result is discarded. Per the declaration comments, it must run before any
    ''' BCR_ power call, and FinalizeBarcodeScannerSoftware releases it.
    ''' </summary>
    Public Sub InitializeBarcodeScannerSoftware()

        BCR_InitLib()

    End Sub


    Public Sub FinalizeBarcodeScannerSoftware()

        BCR_ReleaseLib()

    End Sub

    ''' <summary>
    ''' Pass-through to InitializeScanner, with the same _ReturnCode side effect.
    ''' </summary>
    Public Function InitializeTheScanner() As Boolean

        Return InitializeScanner()

    End Function

    Public Function ConnectToTheScanner() As Boolean

        Return ConnectToScanner()

    End Function


    Public Function DisconnectFromTheScanner() As Boolean

        Return DisconnectFromScanner()

    End Function


End Module
