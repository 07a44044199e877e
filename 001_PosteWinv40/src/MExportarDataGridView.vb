' Exports the rows and columns of a DataGridView to a CSV, Excel, RTF or PDF file. ExportarDGV is
' the only entry point outside the module: it asks for a file name, picks an exporter by the
' file's extension, and then offers to open the result. Each exporter returns True on success, or
' shows the exception message and returns False. Each one takes an optional titulosColumnas array
' that replaces the grid's header texts by position. Option Compare Text makes string comparisons
' here, including the Select Case on the extension, ignore case.
Option Compare Text

Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Module MExportarDataGridView

#Region "DGV to CSV"

    ''' <summary>
    ''' Writes an optional header line and then one line per grid row. Any occurrence of the
    ''' delimiter is removed from each header and value, so text in a cell can't create extra
    ''' fields.
    ''' </summary>
    Private Function Exportar_DGV_a_CSV(ByVal strExportFileName As String, ByRef dgv As DataGridView,
                                        Optional ByVal escribirTituloColumnas As Boolean = True,
                                        Optional ByVal delimitador As String = ";", Optional ByVal titulosColumnas() As String = Nothing) As Boolean
        ' Declared outside the Try so the Catch can close a file that was opened before the error.
        Dim writer As System.IO.StreamWriter = Nothing
        Try
            '-- Exportamos por filas todas las columnas del DataGridView.

            'Definimos writer para todas las operaciones 
            writer = New System.IO.StreamWriter(File.Create(strExportFileName), System.Text.Encoding.GetEncoding("Windows-1252"))
            'Indice columnas
            Dim lastColumnaIndice As Integer = dgv.Columns.Count - 1
            'Almacena las filas a escribir
            Dim linea As String = ""

            If escribirTituloColumnas = True Then
                Dim filaColumnas As Integer
                For filaColumnas = 0 To lastColumnaIndice
                    If (titulosColumnas Is Nothing) Then
                        ' The delimiter is appended only after columns before the last one, so
                        ' there is no trailing separator. For example, headers A, B and C give
                        ' "A;B;C".
                        linea &= Replace(dgv.Columns(filaColumnas).HeaderText, delimitador, "") & If(filaColumnas < lastColumnaIndice, delimitador, "")
                    Else
                        ' titulosColumnas needs at least one entry per grid column. A shorter
                        ' array throws, and the catch shows the error and returns False.
                        linea &= Replace(titulosColumnas(filaColumnas), delimitador, "") & If(filaColumnas < lastColumnaIndice, delimitador, "")
                    End If
                Next
                writer.WriteLine(linea)
            End If

            '-- Recorremos el dgv fila por fila.
            Dim filas As Integer
            Dim columnas As Integer
            ' Columns are walked by index up to lastColumnaIndice, so every line has the same
            ' number of fields as the header.
            For filas = 0 To dgv.Rows.Count - 1
                linea = ""
                For columnas = 0 To lastColumnaIndice
                    ' A DBNull cell adds only its separator. A row of 1, DBNull, 3 is written as
                    ' "1;;3".
                    If IsDBNull(dgv.Rows(filas).Cells(columnas).Value) = True Then
                        linea &= If(columnas <> lastColumnaIndice, delimitador, "")
                        Continue For
                    End If
                    ' Replace takes the value as a String, so numbers, dates and booleans are
                    ' written as their default text.
                    linea &= Replace(dgv.Rows(filas).Cells(columnas).Value, delimitador, "") & If(columnas < lastColumnaIndice, delimitador, "")
                Next columnas
                writer.WriteLine(linea)
            Next filas
            ' Closing the writer flushes the buffered text and releases the file before True is
            ' returned.
            writer.Close()

            Return True
        Catch ex As Exception
            ' Writer creation may itself have failed, leaving writer as Nothing.
            If writer IsNot Nothing Then writer.Close()
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function

#End Region

#Region "DGV to Excel"

    ''' <summary>
    ''' Requiere las librerías excel, de 32 bits e instalar "Microsoft Visual Studio 2010 Tools for Office Runtime (x86) - Español" (revisar si hay versión 64 bits)
    ''' </summary>
    Private Function Exportar_DGV_a_EXCEL(ByVal strExportFileName As String, ByRef dgv As DataGridView, Optional ByVal titulosColumnas() As String = Nothing) As Boolean
        ' Drives Excel through COM. It opens a hidden instance with a new workbook and writes into
        ' the first sheet. Row 1 holds headers, and the data starts at row 2.
        Try
            Dim filas As Integer
            Dim columnas As Integer

            Dim miFuente As Object
            ' Missing.Value as the template argument makes Workbooks.Add create a default blank
            ' workbook.
            miFuente = System.Reflection.Missing.Value

            Dim appExcel As New Excel.Application
            Dim libro As Excel.Workbook = appExcel.Workbooks.Add(miFuente)
            Dim hoja As Excel.Worksheet = libro.Sheets(1)

            appExcel.Visible = False


            ' Excel cells are 1-based, so grid column c is written to sheet column c + 1.
            Dim lastColumnaIndice As Integer = dgv.ColumnCount - 1
            ' Establecer los títulos de las columnas
            For columnas = 0 To lastColumnaIndice
                If (titulosColumnas Is Nothing) Then
                    hoja.Cells(1, columnas + 1) = dgv.Columns(columnas).HeaderText
                Else
                    hoja.Cells(1, columnas + 1) = titulosColumnas(columnas)
                End If
                '-- ESTILO DE CABECERA (FONDO TITULO COLUMNAS)
                hoja.Cells(1, columnas + 1).Interior.Color = RGB(252, 248, 227)
                ' RGB builds red + green*256 + blue*65536. This is the same layout the Excel Color
                ' property reads, so the header fill and borders keep the intended colours.
                hoja.Cells(1, columnas + 1).Borders.Color = RGB(160, 0, 0)
            Next

            '--- ESTILO DE CABECERA (TAMAÑO, ALINEACION CENTRADA, LETRA NEGRITA)
            hoja.Rows(1).Font.Bold = True
            hoja.Rows(1).RowHeight = 20
            ' AutoFit runs while only the headers are present, so the column widths fit the header
            ' texts.
            hoja.Rows(1).EntireColumn.AutoFit()
            hoja.Rows(1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            hoja.Rows(1).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            ' Every used column is given the text format "@" before any data is written into it.
            hoja.Rows(1).EntireColumn.NumberFormat = "@"

            ' Establecer los valores. 2 Es la fila en la que comienza a introducir los datos en la hoja.
            For filas = 0 To dgv.RowCount - 1
                For columnas = 0 To dgv.ColumnCount - 1
                    ' Checkbox cells are written as "Sí" or "No" rather than True/False. A Nothing
                    ' value converts to False and gives "No".
                    If TypeOf dgv.Item(columnas, filas) Is DataGridViewCheckBoxCell Then
                        If CBool(dgv.Item(columnas, filas).Value) = True Then
                            hoja.Cells(filas + 2, columnas + 1) = "Sí"
                        Else
                            hoja.Cells(filas + 2, columnas + 1) = "No"
                        End If
                    Else
                        ' Values that IsNumeric accepts are stored as Double. Other values are
                        ' passed as they are.
                        If IsNumeric(dgv.Item(columnas, filas).Value) Then
                            hoja.Cells(filas + 2, columnas + 1) = CDbl(dgv.Item(columnas, filas).Value)
                        Else
                            hoja.Cells(filas + 2, columnas + 1) = dgv.Item(columnas, filas).Value
                        End If
                    End If
                    ' The first column is centred, and every other column is right-aligned. All
                    ' data cells are vertically centred.
                    If columnas = 0 Then
                        '--- ESTILO DE DATOS
                        hoja.Cells(filas + 2, columnas + 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        hoja.Cells(filas + 2, columnas + 1).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    Else
                        hoja.Cells(filas + 2, columnas + 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        hoja.Cells(filas + 2, columnas + 1).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    End If
                Next columnas
            Next filas

            ' Se recorre cada columna para incrementar el tamaño de columna en 5
            For columnas = 1 To dgv.ColumnCount
                hoja.Cells(1, columnas).ColumnWidth = hoja.Cells(1, columnas).ColumnWidth + 5
            Next

            ' With alerts off, SaveAs replaces an existing file without a prompt. The save dialog
            ' has already asked about overwriting.
            appExcel.DisplayAlerts = False
            hoja.SaveAs(strExportFileName)

            libro.Close()
            appExcel.Quit()


            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Maps a grid cell's alignment to an Excel horizontal alignment. The three left variants give
    ''' left and the three right variants give right. Every other value, including the centre ones,
    ''' gives centre.
    ''' </summary>
    Private Function ObtenerAlineacionHorizontalExcel(ByRef celda As DataGridViewCell) As Excel.XlHAlign
        Select Case celda.Style.Alignment
            Case DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.BottomLeft
                Return Excel.XlHAlign.xlHAlignLeft
            Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                Return Excel.XlHAlign.xlHAlignRight
        End Select
        Return Excel.XlHAlign.xlHAlignCenter
    End Function

    ''' <summary>
    ''' Same mapping for the vertical axis: bottom variants give bottom and top variants give top.
    ''' Middle and any other value give centre.
    ''' </summary>
    Private Function ObtenerAlineacionVerticalExcel(ByRef celda As DataGridViewCell) As Excel.XlVAlign
        Select Case celda.Style.Alignment
            Case DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.BottomRight
                Return Excel.XlVAlign.xlVAlignBottom
            Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.TopRight
                Return Excel.XlVAlign.xlVAlignTop
        End Select
        Return Excel.XlVAlign.xlVAlignCenter
    End Function

#End Region


#Region "DGV to PDF"

    ''' <summary>
    ''' Builds a PdfPTable with one column per grid column, hidden ones included. The headers come
    ''' first, then every cell row by row. The table fills row-wise, so each grid row takes exactly
    ''' one table row.
    ''' </summary>
    Private Function Exportar_DGV_a_PDF(ByVal strExportFileName As String, ByRef dgv As DataGridView, Optional ByVal titulosColumnas() As String = Nothing) As Boolean
        Try
            'Definimos la tabla en PDF con las columnas segun las del DGV incluyendo las invisibles
            Dim tabla As iTextSharp.text.pdf.PdfPTable = New iTextSharp.text.pdf.PdfPTable(dgv.ColumnCount)
            tabla.DefaultCell.Padding = 3
            tabla.WidthPercentage = 90
            tabla.HorizontalAlignment = iTextSharp.text.Element.ALIGN_LEFT
            tabla.DefaultCell.BorderWidth = 2
            'Se generan las cabeceras de las columnas de la tabla
            For i As Integer = 0 To dgv.Columns.Count - 1
                Dim cell As PdfPCell = Nothing
                If (titulosColumnas Is Nothing) Then
                    cell = New PdfPCell(New Phrase(dgv.Columns(i).HeaderText))
                Else
                    cell = New PdfPCell(New Phrase(titulosColumnas(i)))
                End If
                cell.BackgroundColor = New iTextSharp.text.BaseColor(240, 240, 240)
                tabla.AddCell(cell)
            Next
            'Se generan las celdas en la tabla
            For Each row As DataGridViewRow In dgv.Rows
                For Each cell As DataGridViewCell In row.Cells
                    ' A cell whose Value is Nothing becomes an empty string, so the cell count per
                    ' row stays equal to the column count.
                    tabla.AddCell(If(cell.Value Is Nothing, "", cell.Value.ToString))
                Next
            Next
            'exportamos a PDF
            Using stream As New FileStream(strExportFileName, FileMode.Create)
                ' A2 page with margins of 10 points on the left, right and top, and 0 at the
                ' bottom. The writer must be attached before Open so the table is written to the
                ' stream.
                Dim doc As Document = New Document(PageSize.A2, 10, 10, 10, 0)
                PdfWriter.GetInstance(doc, stream)
                doc.Open()
                doc.Add(tabla)
                doc.Close()
                stream.Close()
            End Using

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function


#End Region

#Region "DGV to WORD"

    ''' <summary>
    ''' Writes the grid as an RTF document, which Word opens under the .doc name, with the same
    ''' table as the PDF export.
    ''' </summary>
    Private Function Exportar_DGV_a_WORD(ByVal strExportFileName As String, ByRef dgv As DataGridView, Optional ByVal titulosColumnas() As String = Nothing) As Boolean
        Try
            ' Builds the same table as the PDF export, but without the padding, border and
            ' alignment settings. RtfWriter2 then writes it to a landscape A4 document.
            Dim tabla As New PdfPTable(dgv.ColumnCount)
            tabla.WidthPercentage = 90
            For i As Integer = 0 To dgv.Columns.Count - 1
                Dim cell As New PdfPCell(New Phrase(If(titulosColumnas Is Nothing, dgv.Columns(i).HeaderText, titulosColumnas(i))))
                cell.BackgroundColor = New iTextSharp.text.BaseColor(240, 240, 240)
                tabla.AddCell(cell)
            Next
            For Each row As DataGridViewRow In dgv.Rows
                For Each cell As DataGridViewCell In row.Cells
                    tabla.AddCell(If(cell.Value Is Nothing, "", cell.Value.ToString))
                Next
            Next
            Using stream As New FileStream(strExportFileName, FileMode.Create)
                ' Rotate swaps the width and height of A4, giving landscape pages.
                Dim doc As Document = New Document(PageSize.A4.Rotate(), 10, 10, 10, 10)
                iTextSharp.text.rtf.RtfWriter2.GetInstance(doc, stream)
                doc.Open()
                doc.Add(tabla)
                doc.Close()
            End Using

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function

#End Region

    ''' <summary>
    ''' The dialog is shown with FPlanos as its owner. Nothing is exported if the user cancels.
    ''' </summary>
    Friend Sub ExportarDGV(ByRef dgv As DataGridView, Optional ByVal titulosColumnas() As String = Nothing)
        Dim resul As Boolean = False

        Dim saveFile As New System.Windows.Forms.SaveFileDialog
        saveFile.OverwritePrompt = True
        saveFile.Title = "Seleccionar fichero a exportar"
        ' Filter order sets the indexes: 1 = xlsx, 2 = doc, 3 = pdf, 4 = csv. FilterIndex 1
        ' therefore preselects Excel.
        saveFile.Filter = "Archivo excel (*.xlsx)|*.xlsx|Archivo docx(*.doc)|*.doc|Archivo pdf(*.pdf)|*.pdf|Archivo csv(*.csv)|*.csv"
        saveFile.FilterIndex = 1
        If saveFile.ShowDialog(FPlanos) = DialogResult.OK Then

            ' Because of Option Compare Text, ".PDF" matches ".pdf". An extension outside the four
            ' cases leaves resul False, so nothing is written and no open prompt appears.
            Select Case Path.GetExtension(saveFile.FileName)
                Case ".csv"
                    ' The CSV export is always called with a header line and ";" as the delimiter.
                    resul = Exportar_DGV_a_CSV(saveFile.FileName, dgv, True, ";", titulosColumnas)
                Case ".xlsx"
                    resul = Exportar_DGV_a_EXCEL(saveFile.FileName, dgv, titulosColumnas)
                Case ".doc"
                    resul = Exportar_DGV_a_WORD(saveFile.FileName, dgv, titulosColumnas)
                Case ".pdf"
                    resul = Exportar_DGV_a_PDF(saveFile.FileName, dgv, titulosColumnas)
            End Select

            ' AndAlso skips the question when the export failed. Process.Start opens the file with
            ' the application associated with its extension.
            If resul = True AndAlso MsgBox("¿ Deseas abrir el archivo a continuación ?", _
                             MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start(saveFile.FileName)
            End If
        End If
    End Sub


End Module
