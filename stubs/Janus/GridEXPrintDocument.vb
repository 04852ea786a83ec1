' Stand-in for Janus.Windows.GridEX.GridEXPrintDocument: a PrintDocument that prints the grid's rows
' (the shown columns, fitted to the page width) under the page header, over as many pages as needed.
Imports System.Drawing.Printing

Namespace Janus.Windows.GridEX

    Public Enum FitColumnsMode
        SizingColumns = 2
    End Enum

    Public Class GridEXPrintDocument
        Inherits PrintDocument

        Private ProssimaRiga As Integer

        Public Property GridEX As GridEX
        Public Property PageHeaderCenter As String = ""
        Public Property PageFooterCenter As String = ""
        ''' <summary>
        ''' CardColumnsPerPage, ExpandFarColumn, FitColumns and PrintCellBackground are never read
        ''' in this stub: columns are always scaled to the page width and no cell background is
        ''' printed, while in the library FitColumns and PrintCellBackground choose this behavior.
        ''' </summary>
        Public Property CardColumnsPerPage As Integer
        Public Property ExpandFarColumn As Boolean
        Public Property FitColumns As FitColumnsMode
        Public Property PrintCellBackground As Boolean

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            ProssimaRiga = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim Area As Rectangle = e.MarginBounds
            Dim Centrato As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Dim Cella As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap, .LineAlignment = StringAlignment.Center}
            Using Carattere As New Font(GridEX.Font.FontFamily, 8), Grassetto As New Font(GridEX.Font.FontFamily, 8, FontStyle.Bold)
                Dim Altezza As Integer = CInt(Carattere.GetHeight(e.Graphics)) + 6
                e.Graphics.DrawString(PageHeaderCenter, Grassetto, Brushes.Black, New Rectangle(Area.Left, Area.Top - 2 * Altezza, Area.Width, Altezza), Centrato)
                e.Graphics.DrawString(PageFooterCenter, Carattere, Brushes.Black, New Rectangle(Area.Left, Area.Bottom + Altezza, Area.Width, Altezza), Centrato)

                Dim Colonne As New List(Of GridEXColumn)
                Dim Totale As Integer = 0
                For Each Colonna As GridEXColumn In GridEX.RootTable.Columns.Elenco
                    If Colonna.Nascosta Then Continue For
                    Colonne.Add(Colonna)
                    Totale += Math.Max(Colonna.Larghezza, 20)
                Next

                Dim Y As Integer = Area.Top
                Riga(e.Graphics, Colonne, Totale, Area, Y, Altezza, Grassetto, Cella, Function(c) c.Caption)
                While ProssimaRiga < GridEX.RowCount AndAlso Y + Altezza <= Area.Bottom
                    Dim Dati As GridEXRow = GridEX.GetRow(ProssimaRiga)
                    Riga(e.Graphics, Colonne, Totale, Area, Y, Altezza, Carattere, Cella, Function(c) Testo(New GridEXCell(Dati, c).Value, c.Formato))
                    ProssimaRiga += 1
                End While
            End Using
            e.HasMorePages = ProssimaRiga < GridEX.RowCount
        End Sub

        Private Shared Sub Riga(ByVal g As Graphics, ByVal Colonne As List(Of GridEXColumn), ByVal Totale As Integer, ByVal Area As Rectangle, ByRef Y As Integer,
                                ByVal Altezza As Integer, ByVal Carattere As Font, ByVal Formato As StringFormat, ByVal Testo As Func(Of GridEXColumn, String))
            Dim X As Single = Area.Left
            For Each Colonna As GridEXColumn In Colonne
                Dim Larghezza As Single = CSng(Area.Width * Math.Max(Colonna.Larghezza, 20) / Totale)
                Dim Cella As New RectangleF(X, Y, Larghezza, Altezza)
                g.DrawRectangle(Pens.Gray, Cella.X, Cella.Y, Cella.Width, Cella.Height)
                Cella.Inflate(-2, 0)
                g.DrawString(Testo(Colonna), Carattere, Brushes.Black, Cella, Formato)
                X += Larghezza
            Next
            Y += Altezza
        End Sub

        Private Shared Function Testo(ByVal Valore As Object, ByVal Formato As String) As String
            If Valore Is Nothing OrElse IsDBNull(Valore) Then Return ""
            If TypeOf Valore Is Boolean Then Return If(CBool(Valore), "X", "")
            If TypeOf Valore Is IFormattable Then Return CType(Valore, IFormattable).ToString(If(Formato = "", Nothing, Formato), Nothing)
            Return CStr(Valore)
        End Function
    End Class

End Namespace
