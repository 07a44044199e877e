' Turns a report or chart that the embedded Gecko browser tries to open in a popup into a file on
' disk. ExportarInforme_NL reads the data URI of the new window and picks a file extension from
' its media-type prefix. It then asks the user for a path, decodes the base64 payload and writes
' it as an image or as ISO-8859-1 text, or, for Excel, hands the decoded table markup to
' ParsearXMLyGuardarEnExcel. That method drives Excel through COM interop, copying each tr row and
' its cells into worksheet cells while rebuilding colspan and rowspan merges, then saves and shuts
' Excel down.
Option Compare Text
Option Explicit On
Imports System.IO
Imports System.Xml
Imports Microsoft.Office.Interop

Module MFuncionesGenericas_NL

	''' <summary>
	''' Exporta la el gráfico ó informe utilizando un componente popUp.
	''' </summary>
	Public Sub ExportarInforme_NL(ByRef e As Gecko.GeckoCreateWindow2EventArgs)

		Dim extension As String
		Dim posicionPrimeraComa As Integer
		Dim tipoExportacion As MClases_Genericas_NL.TipoExportacion

		Try

			' The URI has the form media-type,payload; for example data:application/csv,QUJD gives
			' the prefix data:application/csv and the payload QUJD. With no comma, IndexOf returns
			' -1, Substring throws, and the outer Catch shows the message.
			posicionPrimeraComa = e.Uri.IndexOf(",")
			Application.UseWaitCursor = True

			Select Case e.Uri.Substring(0, posicionPrimeraComa)
				Case "data:application/csv"
					extension = "csv"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.CSV
				Case "data:application/vnd.ms-excel"
					extension = "xlsx"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.XLSX
				Case "data:application/vnd.ms-doc"
					extension = "doc"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.DOC
				Case "data:application/vnd.ms-powerpoint"
					extension = "ppt"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.PPT
				Case "data:application/json"
					extension = "json"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.JSON
				Case "data:application/sql"
					extension = "sql"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.SQL
				Case "data:application/xml"
					extension = "xml"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.XML
				Case "data:application/txt"
					extension = "txt"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.TXT
				Case "data:application/pdf"
					extension = "pdf"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.PDF
				Case "data:image/png;base64"
					extension = "png"
					tipoExportacion = MClases_Genericas_NL.TipoExportacion.PNG
				' An unknown media type leaves extension empty, so no dialog is shown and the
				' popup is only cancelled.
				Case Else
					extension = ""
			End Select

			If ( Not String.IsNullOrEmpty (extension) )
				Dim dialog As New SaveFileDialog()
				dialog.OverwritePrompt = True
				dialog.Title = "Exportar a ..."
				dialog.Filter = String.Format("Archivo exportación |*.{0}", extension)
				dialog.FilterIndex = 1

				If (dialog.ShowDialog(FPlanos) = Windows.Forms.DialogResult.OK) Then
					' Everything after the first comma is decoded as base64 for every type, not
					' only PNG.
					Dim rawImage() As Byte = Convert.FromBase64String(e.Uri.Substring(posicionPrimeraComa + 1, e.Uri.Length() - 1 - posicionPrimeraComa))
					Try
						If (tipoExportacion = MClases_Genericas_NL.TipoExportacion.PNG) Then
							Using ms As New MemoryStream(rawImage), image As Image = Image.FromStream(ms)
								image.Save(dialog.FileName)
							End Using
						Else
							' Text formats are read as ISO-8859-1 and written back in that same
							' encoding, so byte values pass through unchanged.
							Dim content As String = Text.Encoding.GetEncoding("iso-8859-1").GetString(rawImage)
							If (tipoExportacion = MClases_Genericas_NL.TipoExportacion.XLSX) Then
								' Parseo a excel de un XML:
								content = content.Replace("<br>", "&#10;") ' Genera saltos de línea.
								' An unclosed <br> tag would make LoadXml fail, so it is replaced
								' by a line-feed character reference before parsing.
								ParsearXMLyGuardarEnExcel(dialog.FileName, content)
							Else
								Dim sw As StreamWriter = New StreamWriter(File.Create(dialog.FileName), System.Text.Encoding.GetEncoding("iso-8859-1"))
								sw.WriteLine(content)
								sw.Close()
							End If
						End If

						If MsgBox("¿ Deseas abrir el archivo a continuación ?", MsgBoxStyle.Question + vbYesNo) = vbYes Then
							System.Diagnostics.Process.Start(dialog.FileName)
						End If
					Catch w As Exception
						MessageBox.Show(w.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
					End Try
				End If
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message)
		Finally
			' Runs on success, error and cancel alike, so the browser never opens the popup window
			' and the wait cursor is always cleared.
			e.Cancel = True  ' Evitamos que siga la comunicación
			Application.UseWaitCursor = False
		End Try
	End Sub

	''' <summary>
	''' A cell's column is col + min + auxiliar. Here min is the extra width from colspans already
	''' seen in the row, and auxiliar is the width taken by the previous row's rowspan cells, which
	''' pushes this row's cells to the right.
	''' </summary>
	Public Sub ParsearXMLyGuardarEnExcel(ByVal rutaFichero As String, ByVal contenidoXML As String)
		Dim row As Integer
		Dim col As Integer
		Dim maxColumnas, maxFilas As Integer
		Dim filaTieneTD As Boolean
		Dim ondaplus As Byte
		Dim min, max As Byte
		Dim trNum As System.Xml.XmlNodeList
		Dim tr As System.Xml.XmlNode
		Dim xlWorkBook As Excel.Workbook
		Dim xlWorkSheet As Excel.Worksheet
		Dim auxiliar As Byte ' Sirve para guardar el factor de desplazamiento añadido debido a un cruzamiento con colspan.
		Dim desp As Byte
		Dim misInmembers As Object = System.Reflection.Missing.Value
		Dim aparecio As Boolean = False
		Dim xlApp As New Excel.Application

		Try
		xlWorkBook = xlApp.Workbooks.Add(misInmembers)
		xlWorkSheet = CType(xlWorkBook.Sheets(1), Excel.Worksheet)

		Dim XmlDoc As New Xml.XmlDocument
		' With no resolver, loading does not fetch external DTDs or entities.
		XmlDoc.XmlResolver = Nothing
		'Cargue al XmlDocument desde un archivo XML o un Texto XML
		XmlDoc.LoadXml(contenidoXML)

		' Returns every tr in document order, so Excel row n is the n-th tr wherever it sits in
		' the markup.
		trNum = XmlDoc.GetElementsByTagName("tr")
		Dim tdNum As Xml.XmlNodeList = Nothing
		tr = Nothing

		desp = CByte(trNum(trNum.Count - 1).ChildNodes.Count())
		filaTieneTD = False
		maxFilas = 0
		maxColumnas = 0

		For row = 1 To trNum.Count

			tdNum = trNum(row - 1).ChildNodes()
			' The previous row's rowspan width becomes this row's offset; e.g. a row whose first
			' cell has rowspan 2 sets ondaplus to 1, so the next row's first cell lands in column
			' 2.
			auxiliar = ondaplus
			ondaplus = 0

			min = 0
			max = 0
			filaTieneTD = False

			For col = 1 To tdNum.Count
				tr = tdNum(col - 1)

				If (Not tr.Attributes("colspan") Is Nothing) Then
					min = max
					max = CByte(max + tr.Attributes("colspan").Value - 1)
					xlWorkSheet.Range(xlWorkSheet.Cells(row, col + min + auxiliar), xlWorkSheet.Cells(row, col + max + auxiliar)).Merge()
					' Later cells move past the merge. E.g. cell 1 with
					' colspan 2 merges columns 1 to 2 and min becomes 1, so cell 2 goes to column
					' 3.
					aparecio = True
				End If
				' A rowspan is merged over this row and the next one only, whatever its value.
				If (Not tr.Attributes("rowspan") Is Nothing) Then
					' The last cell of the first row is merged downward without adding to the next
					' row's offset.
					If row = 1 AndAlso col = tdNum.Count Then

						' The row's last cell is merged in the column where its value is written.
						xlWorkSheet.Range(xlWorkSheet.Cells(row, col + min + auxiliar), xlWorkSheet.Cells(row + 1, col + min + auxiliar)).Merge()
					Else
						ondaplus = ondaplus + 1
						If (Not tr.Attributes("colspan") Is Nothing) Then
							' A cell with both rowspan and colspan shifts the next row by its
							' whole width, e.g. colspan 3 gives 1 + 2 = 3.
							ondaplus = CByte(ondaplus + tr.Attributes("colspan").Value - 1)
						End If
						xlWorkSheet.Range(xlWorkSheet.Cells(row, col + min + auxiliar), xlWorkSheet.Cells(row + 1, col + min + auxiliar)).Merge()
					End If
				End If

				Dim ultimaColumna As Integer = col + min + auxiliar
				' For numeric text, decimal commas become points, e.g. 12,5 is written as 12.5;
				' InnerXml keeps any inner markup as text.
				If (IsNumeric(tr.InnerText)) Then
					xlWorkSheet.Cells(row, ultimaColumna) = tr.InnerXml.Replace(",", ".")
				Else
					xlWorkSheet.Cells(row, ultimaColumna) = tr.InnerXml
				End If
				' Only rows holding th cells count toward the header block styled after the loop.
				If String.Compare(tr.Name, "th", True) = 0 Then
					filaTieneTD = True
				End If

				xlWorkSheet.Cells(row, ultimaColumna).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
				xlWorkSheet.Cells(row, ultimaColumna).VerticalAlignment = Excel.XlVAlign.xlVAlignCenter

				If aparecio Then
					min = max
					aparecio = False
				End If
			Next

			If (filaTieneTD = True) Then
				maxFilas = maxFilas + 1
				' The header width is the cell count plus the colspan extra width, e.g. 4 cells
				' with one colspan 3 give 4 + 2 = 6 columns.
				maxColumnas = CInt(MaxDouble(maxColumnas, tdNum.Count + max))
			End If


			' tr now holds the row's last cell, so its parent is the tr element whose class is
			' checked.
			If Not tr.ParentNode.Attributes("class") Is Nothing Then
				If String.Compare(tr.ParentNode.Attributes("class").Value, "colorBorderBottomFinDeCanton", True) = 0 Then
					' Pintar la fila referencia a un fin de cantón:

					With xlWorkSheet.Range(xlWorkSheet.Cells(row, 1), xlWorkSheet.Cells(row, tdNum.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
						.LineStyle = Excel.XlLineStyle.xlContinuous
						.Color = RGB(0, 0, 0)
						.Weight = Excel.XlBorderWeight.xlMedium
					End With
				End If
			End If
		Next

		' The style covers rows 1 to maxFilas, so it matches the th rows only when they come
		' first.
		If maxFilas > 0 Then
		With xlWorkSheet.Range(xlWorkSheet.Cells(1, 1), xlWorkSheet.Cells(maxFilas, maxColumnas))
			.Interior.Color = RGB(252, 248, 227)
			.Borders.Color = RGB(160, 0, 0)
			.Font.Bold = True
			.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
			.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
		End With
		End If

		' Lets SaveAs overwrite an existing file without an Excel prompt, since the save dialog
		' already asked the user.
		xlApp.DisplayAlerts = False
		xlWorkSheet.SaveAs(rutaFichero)
		Finally
			' Runs even when parsing fails. The workbook closes without a second save and Excel
			' quits, then the COM references are released so the Excel process can end.
			If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
			xlApp.Quit()
			If xlWorkSheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(xlWorkSheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkSheet)
			If xlWorkBook IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(xlWorkBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlWorkBook)
			If System.Runtime.InteropServices.Marshal.IsComObject(xlApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
		End Try

	End Sub

End Module
