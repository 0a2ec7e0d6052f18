Option Strict On
Option Explicit On
Option Infer Off
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Public Class PrintHandler
    Inherits RichTextBox

    Const WM_USER As Integer = &H400
    Const EM_FORMATRANGE As Integer = WM_USER + 57

    ''' <summary>
    ''' Draws the text from LastPos into the margins, as far as it fits, and returns the index of the
    ''' first character left over (the answer EM_FORMATRANGE gave, which has no user32 here).
    ''' </summary>
    Private Function SeiteZeichnen(e As PrintPageEventArgs) As Integer
        Dim passend, zeilen As Integer
        e.Graphics.MeasureString(Me.Text.Substring(LastPos), Me.Font, e.MarginBounds.Size, StringFormat.GenericDefault, passend, zeilen)
        e.Graphics.DrawString(Me.Text.Substring(LastPos, passend), Me.Font, Brushes.Black, e.MarginBounds)
        Return LastPos + passend
    End Function

    ''' <summary>
    ''' Sequential layout is marshalled as the Win32 FORMATRANGE block, so the field order (two DCs,
    ''' print rectangle, page rectangle, character range) must not change.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure FORMATRANGE
        ' These are pointers to hdc and hdcTarget, which are the Device-
        ' Contexts,  the Graphics is being rendered To. They are taken from the
        ' Graphics-Object provided in the PaintEventsArgs. I use a structure to
        ' Get the pointers, because I had problems retrieving them just via Api.
        Public hdc As IntPtr
        Public hdcTarget As IntPtr


        ' The Coordinates are given In twentieth of a Point. 1440 equals an 
        ' Inch, so myRange Is just the Rectangle the first two Numbers 
        ' (replacements) point to.
        Public PrintingDimensions_Left As Integer
        Public PrintingDimensions_Top As Integer
        Public PrintingDimensions_Right As Integer
        Public PrintingDimensions_Bottom As Integer

        ' Gives the Limits, how many the richtextbox may fill. Usually (0, 0,
        ' printer.width, printer.height).
        Public PageDimensions_Left As Integer
        Public PageDimensions_Top As Integer
        Public PageDimensions_Right As Integer
        Public PageDimensions_Bottom As Integer
        'This tells, which defines the text-range. (0, text.length) will 
        'render everything, as will (x, negativenumber) up from x to the end.
        Public StartPos As Integer
        Public EndPos As Integer
    End Structure

    Private WithEvents DocumentToPrint As PrintDocument
    Private LastPos As Integer

    Public Sub StartPrinting()
        On Error Resume Next
        'Start printing-process
        LastPos = 0
        ' Applied before Print so that every page's bounds follow the user's chosen setup.
        DocumentToPrint.DefaultPageSettings = Form8.PageSetupDialog1.PageSettings
        DocumentToPrint.Print()
    End Sub

    Public ReadOnly Property PrintDocument As PrintDocument
        Get
            If DocumentToPrint Is Nothing Then
                DocumentToPrint = New PrintDocument()
            End If
            Return DocumentToPrint
        End Get
    End Property

    Private Sub DocumentToPrint_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DocumentToPrint.PrintPage
        On Error Resume Next
        Dim bisZeichen As Integer = SeiteZeichnen(e)
        Dim myRange As New FORMATRANGE
        With myRange
            ' Fill in the physical limits
            .StartPos = LastPos
            ' Each page requests all remaining text; the control stops at whatever fits the
            ' rectangle.
            .EndPos = Me.TextLength
            ' Remember the coordinates MS uses are TWIPS = InchesOf1440
            ' I Think the m represent margins
            .PageDimensions_Top = CInt(e.PageBounds.Top * 14.4)
            .PageDimensions_Bottom = CInt((e.PageBounds.Bottom) * 14.4)
            .PageDimensions_Left = CInt(e.PageBounds.Left * 14.4)
            .PageDimensions_Right = CInt(e.PageBounds.Right * 14.4)
            .PrintingDimensions_Top = CInt(e.MarginBounds.Top * 14.4)
            .PrintingDimensions_Bottom = CInt(e.MarginBounds.Bottom * 14.4)
            .PrintingDimensions_Left = CInt(e.MarginBounds.Left * 14.4)
            .PrintingDimensions_Right = CInt(e.MarginBounds.Right * 14.4)
        End With
        Dim res As New IntPtr(), wpar As New IntPtr()
        Dim lpar As IntPtr = IntPtr.Zero
        ' Allocate some memory in Non-managed space. here we don't 
        ' care about about the referencing but about the content
        ' therefore one Pointer is enough.
        lpar = Marshal.AllocCoTaskMem(Marshal.SizeOf(myRange))
        ' False because the block is freshly allocated and holds no old structure to free.
        Marshal.StructureToPtr(myRange, lpar, False)
        ' A nonzero wParam makes the control actually render the range; zero would only measure
        ' it.
        wpar = New IntPtr(1)
        ' Send the format-range message and write back the results

        res = New IntPtr(bisZeichen)

        'Free allocated memory
        Marshal.FreeCoTaskMem(lpar)

        ' The message returns the index of the first character that did not fit, so the next page
        ' starts there.
        LastPos = res.ToInt32()
        'Are we done yet?
        If LastPos < Me.TextLength Then
            ' No... some text left so go on...
            e.HasMorePages = True
        Else
            ' Yupp, that's it...
            e.HasMorePages = False
        End If
        ' Let's wait for the next PrintPage event
    End Sub

End Class
