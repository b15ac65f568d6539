''' <summary>
''' Extends RichTextBox so that its formatted contents can be drawn onto, or measured against, any
''' Graphics surface, and so that its RTF can be joined with another RTF string. DrawRichtext and
''' MeasureRichtext follow the same path: convert a box given in hundredths of an inch to twips with
''' HundredthInchToTwips, pack it with the character range into a STRUCT_FORMATRANGE, copy that into
''' unmanaged memory and send EM_FORMATRANGE to the control's own handle. Each call borrows the
''' Graphics' device context and releases it before returning. AppendRTF and PrependRTF work inside
''' a temporary RichTextBox and return the merged RTF without changing this control.
''' </summary>
Friend Class RichTextBoxEx
    Inherits RichTextBox

#Region "constants"
    Const WM_USER As Integer = &H400
    ''' <summary>
    ''' Win32 message that makes a rich edit control format a character range for a device context;
    ''' it is 0x400 + 57.
    ''' </summary>
    Const EM_FORMATRANGE As Integer = (WM_USER + 57)
#End Region

#Region "structures"
    Private Structure STRUCT_RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    Private Structure STRUCT_CHARRANGE
        Public cpMin As Integer
        Public cpMax As Integer
    End Structure

    ''' <summary>
    ''' Field order and sizes must match the native FORMATRANGE layout, because the whole struct is
    ''' marshalled byte for byte into the message's lParam.
    ''' </summary>
    Private Structure STRUCT_FORMATRANGE
        Public hdc As System.IntPtr
        Public hdcTarget As System.IntPtr
        Public rc As STRUCT_RECT
        Public rcPage As STRUCT_RECT
        Public chrg As STRUCT_CHARRANGE
    End Structure
#End Region

    Private Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As System.IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As System.IntPtr) As Integer

    ''' <summary>
    ''' Renders characters 0 to iLen of this control into the box (x, y, w, h), given in hundredths
    ''' of an inch, and returns the control's answer to EM_FORMATRANGE: the index after the last
    ''' character that fit.
    ''' </summary>
    Public Function DrawRichtext(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal iLen As Integer, Optional ByVal bPrinting As Boolean = False) As Integer
        Dim cr As New STRUCT_CHARRANGE
        Dim fr As STRUCT_FORMATRANGE
        Dim hdc, lParam As System.IntPtr
        Dim wParam As Integer
        Dim res As Integer

        cr.cpMin = 0
        cr.cpMax = iLen

        ' For screen output the box is moved 5 units right and down, and both sizes are scaled by
        ' the same factor; for example, w = 400 becomes 358.
        If bPrinting = False Then
            y = y + 5
            x = x + 5
            w = CInt(w * 0.895535)
            h = CInt(h * 0.895535)
        End If

        Dim rc As New STRUCT_RECT
        rc.top = HundredthInchToTwips(y, bPrinting)
        rc.bottom = HundredthInchToTwips(h + y, bPrinting)
        rc.left = HundredthInchToTwips(x, bPrinting)
        rc.right = HundredthInchToTwips(w + x, bPrinting)

        ' rcPage is identical to rc, so the page and the drawing area are the same box.
        Dim rcPage As New STRUCT_RECT
        rcPage.top = HundredthInchToTwips(y, bPrinting)
        rcPage.bottom = HundredthInchToTwips(h + y, bPrinting)
        rcPage.left = HundredthInchToTwips(x, bPrinting)
        rcPage.right = HundredthInchToTwips(w + x, bPrinting)

        ' The context stays locked by the Graphics until ReleaseHdc below; hdcTarget uses the same
        ' context, so the text is laid out for the device it is drawn on.
        hdc = g.GetHdc()
        With fr
            .chrg = cr
            .hdc = hdc
            .hdcTarget = hdc
            .rc = rc
            .rcPage = rcPage
        End With
        ' A nonzero wParam renders the text; MeasureRichtext passes 0 to get the same fit result
        ' without drawing.
        wParam = 2 ' DRAW THE TEXT

        'allocate memory for the structure and copy the data
        lParam = Runtime.InteropServices.Marshal.AllocCoTaskMem(Runtime.InteropServices.Marshal.SizeOf(fr))
        Runtime.InteropServices.Marshal.StructureToPtr(fr, lParam, True)
        res = SendMessage(Me.Handle, EM_FORMATRANGE, wParam, lParam)
        'destroys the structure in memory
        Runtime.InteropServices.Marshal.FreeCoTaskMem(lParam)
        ' A call with a null lParam lets the control free the formatting data it cached for the
        ' device context.
        SendMessage(Me.Handle, EM_FORMATRANGE, 0, System.IntPtr.Zero)
        g.ReleaseHdc(hdc)

        Return res
    End Function

    ''' <summary>
    ''' Repeats DrawRichtext's steps with wParam 0, so the surface is untouched and the return value
    ''' only reports how much of the range fits in the box.
    ''' </summary>
    Public Function MeasureRichtext(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal iLen As Integer, Optional ByVal bPrinting As Boolean = False) As Integer
        Dim cr As New STRUCT_CHARRANGE
        Dim fr As STRUCT_FORMATRANGE
        Dim hdc, lParam As System.IntPtr
        Dim wParam As Integer
        Dim res As Integer

        cr.cpMin = 0
        cr.cpMax = iLen

        If bPrinting = False Then
            y = y + 5
            x = x + 5
            w = CInt(w * 0.895535)
            h = CInt(h * 0.895535)
        End If
        Dim rc As New STRUCT_RECT
        rc.top = HundredthInchToTwips(y, bPrinting)
        rc.bottom = HundredthInchToTwips(h + y, bPrinting)
        rc.left = HundredthInchToTwips(x, bPrinting)
        rc.right = HundredthInchToTwips(w + x, bPrinting)

        Dim rcPage As New STRUCT_RECT
        rcPage.top = HundredthInchToTwips(y, bPrinting)
        rcPage.bottom = HundredthInchToTwips(h + y, bPrinting)
        rcPage.left = HundredthInchToTwips(x, bPrinting)
        rcPage.right = HundredthInchToTwips(w + x, bPrinting)

        hdc = g.GetHdc()
        With fr
            .chrg = cr
            .hdc = hdc
            .hdcTarget = hdc
            .rc = rc
            .rcPage = rcPage
        End With

        wParam = 0 ' ONLY MEASURE THE TEXT

        'allocate memory for the structure and copy the data
        lParam = Runtime.InteropServices.Marshal.AllocCoTaskMem(Runtime.InteropServices.Marshal.SizeOf(fr))
        Runtime.InteropServices.Marshal.StructureToPtr(fr, lParam, True)
        res = SendMessage(Me.Handle, EM_FORMATRANGE, wParam, lParam)
        'destroys the structure in memory
        Runtime.InteropServices.Marshal.FreeCoTaskMem(lParam)
        SendMessage(Me.Handle, EM_FORMATRANGE, 0, System.IntPtr.Zero)
        g.ReleaseHdc(hdc)

        Return res
    End Function

    ''' <summary>
    ''' One hundredth of an inch is 14.4 twips, so n = 100 gives 1440 when printing; for the screen
    ''' the product is divided by 0.96, giving 1500.
    ''' </summary>
    Private Function HundredthInchToTwips(ByVal n As Integer, Optional ByVal bPrinting As Boolean = False) As Integer
        If bPrinting Then
            Return Convert.ToInt32(n * 14.4)
        Else
            Return Convert.ToInt32(n * 14.4 / 0.96)
        End If
    End Function
    'Loads an existing RTF string at the end of an existing RichTextBox
    Public Function AppendRTF(ByVal RTFString As String) As String
        ' The merge happens in a throwaway control, so this box's text is unchanged and only the
        ' returned string holds the result.
        Using tmp As New RichTextBox
            Dim tmplen As Integer

            tmp.Rtf = RTFString
            tmplen = Len(tmp.Text)
            tmp.AppendText("A") 'we add a char to make sure that the line spacing information
            'doesn't get deleted
            tmp.Select(tmplen, 1)
            ' Replacing the placeholder with this control's RTF puts this control's content after
            ' the RTFString text in the result.
            tmp.SelectedRtf = Rtf 'we erase the extra character
            Return tmp.Rtf
        End Using

    End Function

    'Loads an existing RTF to the beginning of an existing RichTextBox
    Public Function PrependRTF(ByVal RTFString As String) As String
        Using tmp As New RichTextBox
            Dim tmplen As Integer

            tmp.Rtf = RTFString
            tmplen = Len(tmp.Text)

            tmp.Select(0, 0)
            ' Inserting at position 0 puts this control's RTF in front of the RTFString content.
            tmp.SelectedRtf = Rtf
            Return tmp.Rtf
        End Using

    End Function

End Class
