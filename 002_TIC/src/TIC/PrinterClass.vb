Imports System.Drawing.Printing

Namespace TIC
''' <summary>
''' Prints the rows of a DataGrid as a ruled table, page by page. The owner of the document draws
''' its own headings in the PrintPage handler and then calls Print, which goes on from the row
''' where the previous page stopped and tells whether rows are left for another page.
''' </summary>
Public Class PrinterClass

    Private WithEvents m_document As PrintDocument
    Private m_grid As DataGrid
    ''' <summary>
    ''' The first row of the next page. It goes back to 0 when the document starts printing, so
    ''' a preview followed by a print prints the whole table again.
    ''' </summary>
    Private m_nextRow As Integer

    Private Const CELL_PADDING As Integer = 4

    Public Sub New(ByVal document As PrintDocument, ByVal grid As DataGrid)
        m_document = document
        m_grid = grid
    End Sub

    Private Sub document_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_document.BeginPrint
        m_nextRow = 0
    End Sub

#Region "Print"

    ''' <summary>
    ''' Draws the column headers and as many rows as fit between y and the foot of the page's
    ''' printable area, starting at x. y comes back below the last row drawn. Returns True when
    ''' rows are left for another page.
    ''' </summary>
    Public Function Print(ByVal g As Graphics, ByRef x As Single, ByRef y As Single) As Boolean
        ' The report binds each grid it fills to a DataView; a grid it could not fill has no rows.
        If Not TypeOf m_grid.DataSource Is DataView Then
            Return False
        End If
        Dim view As DataView = CType(m_grid.DataSource, DataView)

        Dim pageBottom As Single = m_document.DefaultPageSettings.PaperSize.Height - m_document.DefaultPageSettings.Margins.Bottom
        Dim font As Font = m_grid.Font
        Dim headerFont As New Font(font, FontStyle.Bold)
        Dim rowHeight As Single = font.GetHeight(g) + 2 * CELL_PADDING
        Dim widths() As Single = getColumnWidths(g, view, font, headerFont)
        Dim col As Integer

        ' Column headers on every page
        Dim left As Single = x
        For col = 0 To view.Table.Columns.Count - 1
            drawCell(g, view.Table.Columns(col).ColumnName, headerFont, Brushes.LightGray, left, y, widths(col), rowHeight)
            left += widths(col)
        Next
        y += rowHeight

        Do While m_nextRow < view.Count
            If y + rowHeight > pageBottom Then
                Return True
            End If
            left = x
            For col = 0 To view.Table.Columns.Count - 1
                drawCell(g, Convert.ToString(view(m_nextRow)(col)), font, Brushes.White, left, y, widths(col), rowHeight)
                left += widths(col)
            Next
            y += rowHeight
            m_nextRow += 1
        Loop

        Return False
    End Function

    ''' <summary>
    ''' Each column is as wide as its widest text, header included, so every page of a table has
    ''' the same columns.
    ''' </summary>
    Private Function getColumnWidths(ByVal g As Graphics, ByVal view As DataView, ByVal font As Font, ByVal headerFont As Font) As Single()
        Dim widths(view.Table.Columns.Count - 1) As Single
        For col As Integer = 0 To view.Table.Columns.Count - 1
            widths(col) = g.MeasureString(view.Table.Columns(col).ColumnName, headerFont).Width
            For row As Integer = 0 To view.Count - 1
                widths(col) = Math.Max(widths(col), g.MeasureString(Convert.ToString(view(row)(col)), font).Width)
            Next
            widths(col) += 2 * CELL_PADDING
        Next
        Return widths
    End Function

    Private Sub drawCell(ByVal g As Graphics, ByVal text As String, ByVal font As Font, ByVal back As Brush, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single)
        g.FillRectangle(back, x, y, width, height)
        g.DrawRectangle(Pens.Black, x, y, width, height)
        g.DrawString(text, font, Brushes.Black, x + CELL_PADDING, y + CELL_PADDING)
    End Sub

#End Region

End Class
End Namespace
