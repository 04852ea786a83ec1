' Stand-in for PDFCreatorPilotLib's PDFDocument4, the PDF component the print library (003) uses to
' fill its page templates and merge the sheets into one file. PdfSharpCore does the PDF work: Open
' reads a file, ShowTextAt writes on its first page (coordinates in points from the top left, y on the
' text's base line), Append adds the pages of another file and SaveToFile writes the document.
Imports PdfSharpCore.Drawing
Imports PdfSharpCore.Fonts
Imports PdfSharpCore.Pdf
Imports PdfSharpCore.Pdf.IO

Public Class PDFDocument4
    Private Documento As PdfDocument
    Private Grafica As XGraphics
    Private ReadOnly Caratteri As New List(Of String)
    Private Carattere As XFont

    Shared Sub New()
        GlobalFontSettings.FontResolver = New RisolutoreCaratteri
    End Sub

    ''' <summary>No licence check is made.</summary>
    Public Sub SetLicenseData(ByVal Nome As String, ByVal Chiave As String)
    End Sub

    Public Function Open(ByVal NomeFile As String) As Boolean
        Documento = PdfReader.Open(NomeFile, PdfDocumentOpenMode.Modify)
        Return True
    End Function

    Public Function Append(ByVal NomeFile As String) As Boolean
        Using Aggiunto As PdfDocument = PdfReader.Open(NomeFile, PdfDocumentOpenMode.Import)
            For Each Pagina As PdfPage In Aggiunto.Pages
                Documento.AddPage(Pagina)
            Next
        End Using
        Return True
    End Function

    ''' <summary>Names a font for UseFont and returns its number.</summary>
    Public Function AddFont(ByVal Nome As String) As Integer
        Caratteri.Add(Nome)
        Return Caratteri.Count - 1
    End Function

    Public Sub UseFont(ByVal Numero As Integer, ByVal Dimensione As Integer)
        Carattere = New XFont(Caratteri(Numero), Dimensione)
    End Sub

    Public Sub ShowTextAt(ByVal X As Integer, ByVal Y As Integer, ByVal Testo As String)
        If Grafica Is Nothing Then Grafica = XGraphics.FromPdfPage(Documento.Pages(0), XGraphicsPdfPageOptions.Append)
        Grafica.DrawString(Testo, Carattere, XBrushes.Black, X, Y)
    End Sub

    Public Function SaveToFile(ByVal NomeFile As String) As Boolean
        If Grafica IsNot Nothing Then
            Grafica.Dispose()
            Grafica = Nothing
        End If
        Documento.Save(NomeFile)
        Return True
    End Function
End Class

''' <summary>
''' The fonts installed on this machine; a font it lacks (such as "Lucida Console" on Linux) is
''' replaced by the monospaced DejaVu Sans Mono (Debian's fonts-dejavu-core).
''' </summary>
Friend Class RisolutoreCaratteri
    Inherits PdfSharpCore.Utils.FontResolver

    Public Sub New()
        NullIfFontNotFound = True
    End Sub

    Public Overrides Function ResolveTypeface(ByVal Famiglia As String, ByVal Grassetto As Boolean, ByVal Corsivo As Boolean) As FontResolverInfo
        Return If(MyBase.ResolveTypeface(Famiglia, Grassetto, Corsivo), MyBase.ResolveTypeface("DejaVu Sans Mono", Grassetto, Corsivo))
    End Function
End Class
