Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports OfficeOpenXml
Imports OfficeOpenXml.Style

Namespace Reports

    ''' <summary>
    ''' Export of a listing grid (MExportarDataGridView, the module the listings call) to the files
    ''' the save dialog offers.
    ''' </summary>
    Public Class ExportarListadoTests

        ''' <summary>
        ''' The export module is found by name in the program's assembly and its non-public shared
        ''' method is invoked; looking the method up by name alone requires that the name is not
        ''' overloaded.
        ''' </summary>
        Private Shared Function Exportar(metodo As String, ParamArray argumentos() As Object) As Boolean
            Dim modulo As Type = GetType(FVisorInformeApoyos).Assembly.GetType("PosteWin_v4._0.MExportarDataGridView")
            Return CBool(modulo.GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, argumentos))
        End Function

        ''' <summary>A listing as the program shows it: a name, a number and a check box column.</summary>
        Private Shared Function Listado() As DataGridView
            ' The invariant culture makes 120.5 read and write with a point, as the Excel and CSV
            ' checks expect; it stays set on the thread afterwards.
            CultureInfo.CurrentCulture = CultureInfo.InvariantCulture
            ' Without the new-row placeholder the grid holds only the two added rows, so nothing
            ' extra reaches the files.
            Dim dgv As New DataGridView With {.AllowUserToAddRows = False}
            dgv.Columns.Add("apoyo", "Apoyo")
            dgv.Columns.Add("vano", "Vano (m)")
            dgv.Columns.Add(New DataGridViewCheckBoxColumn() With {.Name = "reforzado", .HeaderText = "Reforzado"})
            dgv.Rows.Add("T-1", "120.5", True)
            dgv.Rows.Add("T-2", "98", False)
            Return dgv
        End Function

        <Fact>
        Public Sub ExportarAExcel_EscribeLasCeldasDelListado()
            ' Headings go to row 1 in bold and the rows follow from row 2: the text "120.5"
            ' becomes the number 120.5, check boxes become Sí or No, text is centred, numbers are
            ' right-aligned, and row 4 stays empty.
            Dim ruta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".xlsx")
            Try
                Assert.True(Exportar("Exportar_DGV_a_EXCEL", ruta, Listado(), Nothing))

                Using libro As New ExcelPackage(New FileInfo(ruta))
                    Dim hoja As ExcelWorksheet = libro.Workbook.Worksheets(1)
                    Assert.Equal("Apoyo", hoja.Cells(1, 1).Value)
                    Assert.Equal("Vano (m)", hoja.Cells(1, 2).Value)
                    Assert.True(hoja.Cells(1, 2).Style.Font.Bold)
                    Assert.Equal("T-1", hoja.Cells(2, 1).Value)
                    Assert.Equal(120.5, hoja.Cells(2, 2).Value)
                    Assert.Equal("Sí", hoja.Cells(2, 3).Value)
                    Assert.Equal("No", hoja.Cells(3, 3).Value)
                    Assert.Equal(ExcelHorizontalAlignment.Center, hoja.Cells(3, 1).Style.HorizontalAlignment)
                    Assert.Equal(ExcelHorizontalAlignment.Right, hoja.Cells(3, 2).Style.HorizontalAlignment)
                    Assert.Null(hoja.Cells(4, 1).Value)
                End Using
            Finally
                File.Delete(ruta)
            End Try
        End Sub

        <Fact>
        Public Sub ExportarACsv_QuitaElDelimitadorYConservaLasCeldasVacias()
            Dim ruta As String = Path.GetTempFileName()
            Dim dgv As DataGridView = Listado()
            ' The second row gets a delimiter inside its name and a DBNull in place of its number.
            dgv.Rows(1).Cells(0).Value = "T;2"
            dgv.Rows(1).Cells(1).Value = DBNull.Value
            Try
                ' The given headings replace the column headings, and the delimiter is removed
                ' from headings and cells alike ("T;2" becomes "T2"); a DBNull cell leaves an
                ' empty field, and check boxes are written as True or False.
                Assert.True(Exportar("Exportar_DGV_a_CSV", ruta, dgv, True, ";", New String() {"Nº;Apoyo", "Vano", "Ref."}))

                ' The file is read as Windows-1252, the encoding in which the "º" of the heading
                ' is expected.
                Dim lineas() As String = File.ReadAllLines(ruta, Text.Encoding.GetEncoding("Windows-1252"))
                Assert.Equal(New String() {"NºApoyo;Vano;Ref.", "T-1;120.5;True", "T2;;False"}, lineas)
            Finally
                File.Delete(ruta)
            End Try
        End Sub

        <Fact>
        Public Sub ExportarAWord_EscribeUnDocumentoConLasCeldas()
            Dim ruta As String = Path.GetTempFileName()
            Try
                Assert.True(Exportar("Exportar_DGV_a_WORD", ruta, Listado(), Nothing))

                Dim contenido As String = File.ReadAllText(ruta)
                ' The Word export is an RTF document, so the heading and cell text appear in it as
                ' plain text.
                Assert.StartsWith("{\rtf", contenido)
                Assert.Contains("Vano (m)", contenido)
                Assert.Contains("T-2", contenido)
            Finally
                File.Delete(ruta)
            End Try
        End Sub

    End Class

    Partial Public Class InformesTests

        <Fact>
        Public Sub ExportarListadoCantones_EscribeEnElLibroLasCeldasDelListado()
            LineaCalculada()
            Dim listado As Form = FormularioPrograma("FListadoCantones")
            Dim dgv As DataGridView = Buscar(Of DataGridView)(listado, "DGVCantones")
            Dim celdas As New List(Of String())
            Dim ruta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
            Dim exportado As Boolean = False
            ' The user presses Exportar, writes the file's name in the save dialog, doesn't open the file and
            ' closes the listing.
            Using reloj As New Timer With {.Interval = 200}
                ' Every 200 ms the timer acts on the topmost visible modal form while
                ' BListadoCantones_Click stays open, and skips any form that already has a result.
                AddHandler reloj.Tick, Sub()
                                           Dim cuadro As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                           If cuadro Is Nothing OrElse cuadro.DialogResult <> DialogResult.None Then Return
                                           ' On the listing's first appearance its cells are
                                           ' copied, with check boxes as Sí or No, and Exportar is
                                           ' posted; the flag keeps the export to a single press.
                                           If cuadro Is listado AndAlso Not exportado Then
                                               exportado = True
                                               celdas.AddRange(dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(f) f.Cells.Cast(Of DataGridViewCell)().Select(
                                                   Function(c) If(TypeOf c Is DataGridViewCheckBoxCell, If(CBool(c.Value), "Sí", "No"), Convert.ToString(c.Value))).ToArray()))
                                               cuadro.BeginInvoke(New Action(Sub() Buscar(Of Button)(listado, "BExportar").PerformClick()))
                                           ElseIf cuadro Is listado Then
                                               ' When the listing is on top again after the export,
                                               ' it is cancelled so that the click returns.
                                               listado.DialogResult = DialogResult.Cancel
                                           ElseIf cuadro.Controls.OfType(Of ComboBox)().Any() Then
                                               ' A modal form with an editable combo box is taken
                                               ' as the save dialog: the path is typed into it and
                                               ' its accept button is pressed.
                                               cuadro.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = ruta
                                               CType(cuadro.AcceptButton, Button).PerformClick()
                                           Else
                                               ' Any other modal form, such as the offer to open
                                               ' the file, is answered No.
                                               cuadro.DialogResult = DialogResult.No
                                           End If
                                       End Sub
                reloj.Start()
                Invocar(VentanaPrincipal(), "BListadoCantones_Click", Nothing, EventArgs.Empty)
            End Using

            Try
                Using libro As New ExcelPackage(New FileInfo(ruta))
                    Dim hoja As ExcelWorksheet = libro.Workbook.Worksheets(1)
                    ' The zone's heading names the conductor whose tensions the listing shows.
                    Assert.StartsWith(dgv.Columns(3).HeaderText & " (LA-56", CStr(hoja.Cells(1, 4).Value))
                    ' A row for each of the listing's rows, under the headings, with its cells (check boxes as Sí/No).
                    Assert.NotEmpty(celdas)
                    ' The sheet holds one heading row plus one row for each row of the listing.
                    Assert.Equal(celdas.Count + 1, hoja.Dimension.End.Row)
                    For f As Integer = 0 To celdas.Count - 1
                        ' Each sheet cell, read as text, must equal the copied cell in the same
                        ' column, one row lower because of the heading.
                        Assert.Equal(celdas(f), Enumerable.Range(1, celdas(f).Length).Select(Function(c) Convert.ToString(hoja.Cells(f + 2, c).Value)))
                    Next
                    ' The section's length and the conductor's tension under the limiting condition.
                    Assert.Equal(250.0, hoja.Cells(2, 3).Value)
                    Assert.Equal(TENSE_TENDIDO, hoja.Cells(2, 7).Value)
                End Using
            Finally
                File.Delete(ruta)
            End Try
        End Sub

    End Class

End Namespace
