Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Namespace PrintStuff
''' <summary>
''' Prints a character range of a rich-text control onto a printer page through EM_FORMATRANGE.
''' </summary>
Module PrintStuff

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure CHARRANGE
        Public cpMin As Int32         '  First character of range (0 for start of doc)
        Public cpMax As Int32         '  Last character of range (-1 for end of doc)
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure FORMATRANGE
        Public hdc As IntPtr            '  Actual DC to draw on
        Public hdcTarget As IntPtr      '  Target DC for determining text formatting
        Public rc As RECT               '  Region of the DC to draw to (in twips)
        Public rcPage As RECT           '  Region of the whole DC (page size) (in twips)
        Public chrg As CHARRANGE        '  Range of text to draw (see earlier declaration)
    End Structure

    ''' <summary>
    ''' Print bounds come in hundredths of an inch, and 1440 twips per inch / 100 = 14.4. Example: a
    ''' margin of 100 becomes 1440 twips.
    ''' </summary>
    Private Const AnInch As Double = 14.4       'Measured in twips
    Private Const WM_USER As Integer = &H400S
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57

    Private Declare Function SendMessage Lib "USER32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr

    Public Function PrintPage(ByVal Handle As IntPtr, ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer


        Dim cr As New CHARRANGE
        cr.cpMin = charFrom
        cr.cpMax = charTo

        'Calculate the area to print (in twips):
        Dim marginRect As New RECT
        marginRect.Top = CInt(e.MarginBounds.Top * AnInch)      '1 inch*1440 twips/inch
        marginRect.Bottom = CInt(e.MarginBounds.Bottom * AnInch)
        marginRect.Left = CInt(e.MarginBounds.Left * AnInch)
        marginRect.Right = CInt(e.MarginBounds.Right * AnInch)

        Dim pageRect As New RECT
        pageRect.Top = CInt(e.PageBounds.Top * AnInch)          '1 inch*1440 twips/inch
        pageRect.Bottom = CInt(e.PageBounds.Bottom * AnInch)
        pageRect.Left = CInt(e.PageBounds.Left * AnInch)
        pageRect.Right = CInt(e.PageBounds.Right * AnInch)

        ' The DC must be released before the Graphics is used again. Both the drawing DC and the
        ' layout target are the printer DC, so lines break as they will print.
        Dim hdc As IntPtr = e.Graphics.GetHdc

        'Set up the structure to send message to control:
        Dim fmtRange As New FORMATRANGE
        fmtRange.chrg = cr                      'Indicate character from to character to 
        fmtRange.hdc = hdc                      'point at printer hDC
        fmtRange.hdcTarget = hdc                'point at printer hDC
        fmtRange.rc = marginRect                'Indicate the area on page to print
        fmtRange.rcPage = pageRect              'Indicate size of page

        Dim res As IntPtr = IntPtr.Zero

        Dim wpar As IntPtr = IntPtr.Zero
        ' A non-zero wParam renders the text rather than only measuring it.
        wpar = New IntPtr(1)
        Dim lpar As IntPtr = IntPtr.Zero
        ' The control reads the structure through a pointer, so it is copied to unmanaged memory
        ' and freed as soon as SendMessage returns.
        lpar = Marshal.AllocCoTaskMem(Marshal.SizeOf(fmtRange))
        Marshal.StructureToPtr(fmtRange, lpar, False)

        ' The result is the first character that did not fit, so the next page can start from it.
        res = SendMessage(Handle, EM_FORMATRANGE, wpar, lpar)

        Marshal.FreeCoTaskMem(lpar)

        e.Graphics.ReleaseHdc(hdc)

        Return res.ToInt32                     'Return last + 1 character printer

    End Function

End Module
End Namespace
