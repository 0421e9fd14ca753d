Imports System.Configuration
Imports System.Data.SqlClient
Imports FastReport

Public Class fastreportCLS

    ''' <summary>
    ''' Chooses what each report method does with the loaded report: show a preview, print it, or
    ''' open the designer.
    ''' </summary>
    Enum islem
        onizle
        yaz
        duzenle


    End Enum
    ''' <summary>
    ''' Checks that sql returns data and loads raporadi from rapor_yolu. It then points the report's
    ''' first connection at the "SQL" connection string and registers the query result under
    ''' QUERYADI, the name the template's data source is looked up by.
    ''' </summary>
    Sub Rapor(ByVal sql As String, ByVal raporadi As String, ByVal QUERYADI As String, ByVal islemi As islem)
        Dim DA As New DAL
        Dim Rapor_1 As Report = Nothing

        Try
            ' sql goes to the database twice: once in varmi to test for data, and again in
            ' data_table for the report.
            If DA.varmi(sql, DAL.varmi_tip.deger_kontrol) = True Then
                Dim connectionString As String = ConfigurationManager.ConnectionStrings("SQL").ConnectionString


                Rapor_1 = New Report()
                Rapor_1.Load(rapor_yolu & "\" & raporadi)
                ' Connections(0) must exist in the template; otherwise the exception reaches the
                ' Catch and is shown in a message box.
                Rapor_1.Dictionary.Connections(0).ConnectionString = connectionString

                Rapor_1.RegisterData(DA.data_table(sql, QUERYADI), QUERYADI)
                Select Case islemi
                    ' Every mode sets PrintSettings.ShowDialog, so printing still shows the print
                    ' dialog first.
                    Case islem.yaz
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Print()

                    Case islem.onizle
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Show()

                    Case islem.duzenle
                        Rapor_1.PrintSettings.ShowDialog = True
                            Rapor_1.Design()

                    Case Else
                End Select
            Else
                ' When the query finds nothing, the message form shows the given key and is
                ' disposed when the Using block ends.
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "urunsistemekayitlidegil"
                        OtomatikMesaj.ShowDialog()
                    End Using
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The report is disposed in Finally, whether it was printed, previewed, designed or
            ' failed.
            If Rapor_1 IsNot Nothing Then Rapor_1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints labels for the given barcodes from ETIKET, using one of six templates chosen by tur.
    ''' </summary>
    Sub etiket(ByVal barkod() As String, ByVal islemi As islem, ByVal tur As Integer)
        Dim DA As New DAL
        Dim Rapor_1 As Report = Nothing

        Try
            ' Each barcode is a parameter of the IN list: @B0, @B1 ...
            Dim adlar As New List(Of String), parametreler As New List(Of Object)
            For i As Integer = 0 To barkod.Length - 1
                ' parametreler holds name and value pairs in sequence. For example, {"123","456"}
                ' gives IN(@B0,@B1) and the list @B0, "123", @B1, "456".
                adlar.Add("@B" & i) : parametreler.Add("@B" & i) : parametreler.Add(barkod(i))
            Next
            Dim sql As String = "SELECT * FROM ETIKET WHERE (BARKOD IN(" & String.Join(",", adlar) & "))"
            If DA.varmi(sql, DAL.varmi_tip.deger_kontrol, parametreler.ToArray) = True Then
                Dim connectionString As String = ConfigurationManager.ConnectionStrings("SQL").ConnectionString


                Rapor_1 = New Report()
                ' tur 0-5 picks raf, urun, barkodRaf or one of the three vizyon templates; any
                ' other value loads no template.
                Select Case tur
                    Case 0
                        Rapor_1.Load(rapor_yolu & "\raf.frx")
                    Case 1
                        Rapor_1.Load(rapor_yolu & "\urun.frx")
                    Case 2
                        Rapor_1.Load(rapor_yolu & "\barkodRaf.frx")
                    Case 3
                        Rapor_1.Load(rapor_yolu & "\vizyon1.frx")
                    Case 4
                        Rapor_1.Load(rapor_yolu & "\vizyon2.frx")
                    Case 5
                        Rapor_1.Load(rapor_yolu & "\vizyon4.frx")

                End Select

                Rapor_1.Dictionary.Connections(0).ConnectionString = connectionString
                ' The same parameter list goes to data_table, so the report data uses the same
                ' barcode list as the check.
                Rapor_1.RegisterData(DA.data_table(sql, "ETIKET", parametreler.ToArray), "ETIKET")
                Select Case islemi
                    Case islem.yaz
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Print()

                    Case islem.onizle
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Show()

                    Case islem.duzenle
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Design()

                    Case Else
                End Select
            Else

                Using OtomatikMesaj

                    OtomatikMesaj.ekran_mesaji = "urunsistemekayitlidegil"


                    OtomatikMesaj.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If Rapor_1 IsNot Nothing Then Rapor_1.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lists every row of TERAZIURUNLARI with the teraziueunleri template and registers the rows
    ''' under the name ETIKET.
    ''' </summary>
    Sub terazi_Liste(ByVal islemi As islem)
        Dim DA As New DAL
        Dim Rapor_1 As Report = Nothing

        Try
            Dim sql As String = "SELECT * FROM TERAZIURUNLARI"
            If DA.varmi(sql, DAL.varmi_tip.deger_kontrol) = True Then
                Dim connectionString As String = ConfigurationManager.ConnectionStrings("SQL").ConnectionString


                Rapor_1 = New Report()
                Rapor_1.Load(rapor_yolu & "\teraziueunleri.frx")

                Rapor_1.Dictionary.Connections(0).ConnectionString = connectionString
                Rapor_1.RegisterData(DA.data_table(sql, "ETIKET"), "ETIKET")
                Select Case islemi
                    Case islem.yaz
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Print()

                    Case islem.onizle
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Show()

                    Case islem.duzenle
                        Rapor_1.PrintSettings.ShowDialog = True
                        Rapor_1.Design()

                    Case Else
                End Select
            Else

                Using OtomatikMesaj

                    ' A different message key is shown when TERAZIURUNLARI has no rows.
                    OtomatikMesaj.ekran_mesaji = "sistemdeteraziurunuyok"
                    OtomatikMesaj.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If Rapor_1 IsNot Nothing Then Rapor_1.Dispose()
        End Try
    End Sub

End Class
