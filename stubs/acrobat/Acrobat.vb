' Stand-in for Adobe Acrobat's automation objects "AcroExch.PDDoc" and "AcroExch.Rect", which
' PDF.pdf_seitenvorschau creates with CreateObject. Acrobat itself is not rebuilt: the page size
' is read from the file, and CopyToClipboard puts a blank white bitmap of the page's proportions
' on the clipboard in place of the rendered page.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<ProgId("AcroExch.PDDoc")>
Public Class AcroPDDoc
    Private reader As iTextSharp.text.pdf.PdfReader

    Public Function Open(ByVal xdatei As String) As Integer
        reader = New iTextSharp.text.pdf.PdfReader(xdatei)
        Return -1
    End Function

    Public Function GetNumPages() As Integer
        Return reader.NumberOfPages
    End Function

    ''' <summary>
    ''' xseite counts from 0, as in Acrobat.
    ''' </summary>
    Public Function AcquirePage(ByVal xseite As Integer) As AcroPDPage
        Dim xgroesse As iTextSharp.text.Rectangle = reader.GetPageSizeWithRotation(xseite + 1)
        Return New AcroPDPage With {.size = New AcroPoint With {.x = CShort(xgroesse.Width), .y = CShort(xgroesse.Height)}}
    End Function

    Public Function Close() As Boolean
        reader.Close()
        Return True
    End Function
End Class

Public Class AcroPDPage
    Friend size As AcroPoint

    Public Function GetSize() As AcroPoint
        Return size
    End Function

    ''' <summary>
    ''' A blank page of xrect's size at xzoom percent, on the clipboard.
    ''' </summary>
    Public Function CopyToClipboard(ByVal xrect As AcroRect, ByVal xx As Short, ByVal xy As Short, ByVal xzoom As Short) As Boolean
        Dim xbild As New Bitmap(Math.Max(1, CInt(xrect.right - xrect.Left) * xzoom \ 100), Math.Max(1, CInt(xrect.bottom - xrect.Top) * xzoom \ 100))
        Using g As Graphics = Graphics.FromImage(xbild)
            g.Clear(Color.White)
        End Using
        Clipboard.SetImage(xbild)
        Return True
    End Function
End Class

Public Class AcroPoint
    Public x As Short
    Public y As Short
End Class

<ProgId("AcroExch.Rect")>
Public Class AcroRect
    Public Left As Short
    Public Top As Short
    Public right As Short
    Public bottom As Short
End Class
