''' <summary>
''' Moves grid data to and from Excel. aktar copies a DataGridView into a DataTable, writes it as
''' XML under C:\Aktar and opens the file with EXCEL.EXE. excel_to_stokkart fills a grid from sheet
''' Kitap1 of stok.xls beside the application through the Jet OLE DB provider.
''' </summary>
Public Class excel

    Public Sub aktar(ByVal DGV As DataGridView, ByVal dosya As String, ByVal btn As Button)


        Dim PRGST As New ProgressBar

        Try
            PRGST.Height = btn.Height
            PRGST.Width = btn.Width

            ' The bar sits over the button and advances 10 per row, so 25 rows give a maximum of
            ' 250.
            PRGST.Maximum = DGV.RowCount * 10
            PRGST.Value = 0

            btn.Controls.Add(PRGST)
            PRGST.Visible = True
            Dim I, J As Integer
            Dim ds As DataSet
            Dim DR5 As DataRow
            Dim Dt5 As DataTable

            Dt5 = New DataTable
            For J = 0 To DGV.ColumnCount - 1
                Dt5.Columns.Add(DGV.Columns(J).Name.ToString)
            Next
            For I = 0 To DGV.Rows.Count - 1
                DR5 = Dt5.NewRow
                PRGST.Value += 10
                For J = 0 To DGV.ColumnCount - 1
                    Try
                        ' A cell whose Value is Nothing throws on ToString; the inner Catch leaves
                        ' that column empty and moves on.
                        DR5(Dt5.Columns(J).ColumnName.ToString) = DGV.Rows(I).Cells(J).Value.ToString

                    Catch ex As Exception

                    End Try

                Next
                Dt5.Rows.Add(DR5)
            Next
            Dt5.AcceptChanges()
            ds = New DataSet
            ds.Tables.Add(Dt5)

            Dim dosya_v = "C:\Aktar\" & dosya & ".xml"

            Dt5.WriteXml(dosya_v)
            Process.Start("EXCEL.EXE", """" & dosya_v & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Disposing the bar in Finally removes it from the button after either success or
            ' failure.
            PRGST.Dispose()
        End Try
        End Sub

    Public Sub excel_to_stokkart(ByVal DGV As DataGridView)
        Dim excel_baglanti As New System.Data.OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & Application.StartupPath & "\stok.xls';Extended Properties=Excel 8.0;")
        Dim dt As System.Data.OleDb.OleDbDataAdapter
        dt = New System.Data.OleDb.OleDbDataAdapter("select * from [Kitap1$]", excel_baglanti)
        dt.TableMappings.Add("Table", "CYDAZO")
        Dim ds As New DataSet
        dt.Fill(ds)
        DGV.DataSource = ds.Tables(0)
        excel_baglanti.Close()
    End Sub

End Class
