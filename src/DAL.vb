Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Globalization

''' <summary>
''' Veri erisim katmani. Her sorgu kendi baglantisini acar (okuyucular acik kalip ic ice
''' kullanilir, BackgroundWorker'lar ayni anda calisir). Hicbir uye cagirana hata firlatmaz:
''' hata Errorr.WriteLog ile yazilir, sonuc donus degeriyle ("", False, 0, E = "E") bildirilir.
''' </summary>
Public Class DAL

    Public Enum Tur
        Kaydet
        Sil
    End Enum

    Public Enum varmi_tip
        sayi_kontrol
        deger_kontrol
    End Enum

    Public Enum kapat_ac
        kullanima_ac
        kullanima_kapat
    End Enum

    Public con As New SqlConnection
    ''' <summary>"E" when the last row_Save/row_Save_TRANS failed, otherwise the saved id.</summary>
    Public E As String = ""

    Private baglanti As String = ""

    Sub New()
        Try
            baglanti = ConfigurationManager.ConnectionStrings("SQL").ConnectionString
            con.ConnectionString = baglanti
        Catch ex As Exception
            hata_yaz(ex, "DAL_New")
        End Try
    End Sub

#Region "baglanti"

    Public Sub Baglan()
        Try
            If con.State <> ConnectionState.Open Then con.Open()
        Catch ex As Exception
            hata_yaz(ex, "Baglan")
        End Try
    End Sub

    Public Sub Kapat()
        Try
            con.Close()
        Catch ex As Exception
            hata_yaz(ex, "Kapat")
        End Try
    End Sub

    Public Sub updateConfigDosya(ByVal connectionString As String)
        Try
            Dim ayar As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            If ayar.ConnectionStrings.ConnectionStrings("SQL") Is Nothing Then
                ayar.ConnectionStrings.ConnectionStrings.Add(New ConnectionStringSettings("SQL", connectionString, "System.Data.SqlClient"))
            Else
                ayar.ConnectionStrings.ConnectionStrings("SQL").ConnectionString = connectionString
            End If
            ayar.Save(ConfigurationSaveMode.Modified)
            ConfigurationManager.RefreshSection("connectionStrings")
            baglanti = connectionString
            If con.State = ConnectionState.Closed Then con.ConnectionString = connectionString
            ' Mono's RefreshSection reloads nothing, so the running program's copy takes the new string
            ' too, for the DALs and reports made after this (once reloaded, on .NET, it is read-only)
            If ConfigurationManager.ConnectionStrings("SQL").ConnectionString <> connectionString Then ConfigurationManager.ConnectionStrings("SQL").ConnectionString = connectionString
        Catch ex As Exception
            hata_yaz(ex, "updateConfigDosya")
        End Try
    End Sub

    ''' <summary>1: rows came back, 2: ran without rows, 3: error. Runs on its own connection.</summary>
    Public Function varmi_master(ByVal sql As String, ByVal connectionString As String) As Integer
        Try
            Using b As New SqlConnection(connectionString)
                b.Open()
                Using cmd As New SqlCommand(sql, b)
                    cmd.CommandTimeout = 0
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.HasRows Then Return 1
                        Return 2
                    End Using
                End Using
            End Using
        Catch ex As Exception
            hata_yaz(ex, "varmi_master")
            Return 3
        End Try
    End Function

    Private Function yeni_baglanti() As SqlConnection
        Dim b As New SqlConnection(baglanti)
        b.Open()
        Return b
    End Function

#End Region

#Region "okuma"

    ''' <summary>An open reader on its own connection; closing the reader closes the connection.</summary>
    Public Function data_redaer(ByVal sql As String) As SqlDataReader
        Dim b As SqlConnection = Nothing
        Try
            b = yeni_baglanti()
            Dim cmd As New SqlCommand(sql, b)
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            hata_yaz(ex, "data_redaer", sql)
            ' Callers loop "While oku.Read" under On Error Resume Next, where Nothing would loop
            ' for ever; so a failed query gives an empty reader while the server can be reached.
            ' (The failed ExecuteReader has already closed it, as CloseConnection asks.)
            Try
                If b IsNot Nothing Then
                    If b.State <> ConnectionState.Open Then b.Open()
                    Return New SqlCommand("SELECT 0 WHERE 1 = 0", b).ExecuteReader(CommandBehavior.CloseConnection)
                End If
            Catch
            End Try
            If b IsNot Nothing Then b.Close()
            Return Nothing
        End Try
    End Function

    ''' <summary>The rows of sql; parametreler: its parameters as name, value, name, value ...</summary>
    Public Function data_table(ByVal sql As String, ByVal tableName As String, ParamArray ByVal parametreler() As Object) As DataTable
        Dim tablo As New DataTable(tableName)
        Try
            Using b As SqlConnection = yeni_baglanti()
                Using da As New SqlDataAdapter(sql, b)
                    parametre_ekle(da.SelectCommand, parametreler)
                    da.Fill(tablo)
                End Using
            End Using
        Catch ex As Exception
            hata_yaz(ex, "data_table", sql)
        End Try
        Return tablo
    End Function

    ''' <summary>First column of the first row as text; "" when there is no row or it is NULL.
    ''' parametreler: the statement's parameters as name, value, name, value ...</summary>
    Public Function Degerver(ByVal sql As String, ParamArray ByVal parametreler() As Object) As String
        Return tek_deger(baglanti, sql, True, parametreler)
    End Function

    Private Function tek_deger(ByVal cumle As String, ByVal sql As String, ByVal logla As Boolean, ParamArray ByVal parametreler() As Object) As String
        Try
            Using b As New SqlConnection(cumle)
                b.Open()
                Using cmd As New SqlCommand(sql, b)
                    parametre_ekle(cmd, parametreler)
                    Dim sonuc As Object = cmd.ExecuteScalar()
                    If sonuc Is Nothing OrElse IsDBNull(sonuc) Then Return ""
                    Return sonuc.ToString
                End Using
            End Using
        Catch ex As Exception
            If logla Then hata_yaz(ex, "Degerver", sql)
            Return ""
        End Try
    End Function

    ''' <summary>The values of the first column as a PIVOT list: [a],[b],... ("" without rows).</summary>
    Public Function PivotDegerver(ByVal sql As String) As String
        Dim liste As New List(Of String)
        Try
            Using b As SqlConnection = yeni_baglanti()
                Using cmd As New SqlCommand(sql, b)
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        While dr.Read
                            If Not dr.IsDBNull(0) Then liste.Add("[" & dr(0).ToString.Replace("]", "]]") & "]")
                        End While
                    End Using
                End Using
            End Using
        Catch ex As Exception
            hata_yaz(ex, "PivotDegerver", sql)
            Return ""
        End Try
        Return String.Join(",", liste)
    End Function

    ''' <summary>sayi_kontrol: COUNT(...) > 0. deger_kontrol: a row with a non-null first value.
    ''' parametreler: the statement's parameters as name, value, name, value ...</summary>
    Public Function varmi(ByVal sql As String, ByVal tip As varmi_tip, ParamArray ByVal parametreler() As Object) As Boolean
        Try
            Using b As SqlConnection = yeni_baglanti()
                Using cmd As New SqlCommand(sql, b)
                    parametre_ekle(cmd, parametreler)
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        If Not dr.Read Then Return False
                        If dr.IsDBNull(0) Then Return False
                        If tip = varmi_tip.sayi_kontrol Then
                            Return Convert.ToDecimal(dr(0)) > 0
                        End If
                        Return True
                    End Using
                End Using
            End Using
        Catch ex As Exception
            hata_yaz(ex, "varmi", sql)
            Return False
        End Try
    End Function

    ''' <summary>Fills target with column 0 -> column 1 of every row (keys keep their type).</summary>
    Public Sub hastable_doldur(ByVal sql As String, ByVal target As Hashtable)
        Try
            Dim tablo As DataTable = data_table(sql, "HST")
            If tablo.Columns.Count = 0 Then Exit Sub ' the query failed (logged); target stays as it was
            target.Clear()
            For Each satir As DataRow In tablo.Rows
                If Not IsDBNull(satir(0)) Then target(satir(0)) = satir(1)
            Next
        Catch ex As Exception
            hata_yaz(ex, "hastable_doldur", sql)
        End Try
    End Sub

    ''' <summary>Fills target with column name -> raw value of the (first) row.</summary>
    Public Sub bul_hastable(ByVal sql As String, ByVal target As Hashtable)
        Try
            Dim tablo As DataTable = data_table(sql, "HST")
            If tablo.Columns.Count = 0 Then Exit Sub
            target.Clear()
            If tablo.Rows.Count > 0 Then
                For Each kolon As DataColumn In tablo.Columns
                    target(kolon.ColumnName) = tablo.Rows(0)(kolon)
                Next
            End If
        Catch ex As Exception
            hata_yaz(ex, "bul_hastable", sql)
        End Try
    End Sub

#End Region

#Region "kontroller"

    Public Sub combo_Doldur(ByVal sql As String, ByVal combo As ComboBox)
        Try
            Dim tablo As DataTable = data_table(sql, "COMBO")
            combo.DisplayMember = "ADI"
            combo.ValueMember = "ID"
            combo.DataSource = tablo
        Catch ex As Exception
            hata_yaz(ex, "combo_Doldur", sql)
        End Try
    End Sub

    Public Sub list_Doldur(ByVal sql As String, ByVal list As ListBox)
        Try
            Dim tablo As DataTable = data_table(sql, "LISTE")
            list.DisplayMember = "ADI"
            list.ValueMember = "ID"
            list.DataSource = tablo
        Catch ex As Exception
            hata_yaz(ex, "list_Doldur", sql)
        End Try
    End Sub

    ''' <summary>Binds a DataTable to the grid; ilk_satir_bos adds the empty first row that callers use for totals.</summary>
    Public Sub data_Grid_doldur(ByVal sql As String, ByVal tableName As String, ByVal grid As DataGridView, Optional ByVal ilk_satir_bos As Boolean = False)
        Try
            Dim tablo As DataTable = data_table(sql, tableName)
            If ilk_satir_bos Then tablo.Rows.InsertAt(tablo.NewRow(), 0)
            grid.DataSource = tablo
        Catch ex As Exception
            hata_yaz(ex, "data_Grid_doldur", sql)
        End Try
    End Sub

    ''' <summary>Returns ID -> ADI and sets the box's autocomplete list to the names.</summary>
    Public Function auto_Complate_text(ByVal sql As String, ByVal box As TextBox, ByVal yeni_ekle As Boolean) As Hashtable
        Dim hst As New Hashtable
        Try
            Dim adlar As New AutoCompleteStringCollection
            For Each satir As DataRow In data_table(sql, "AUTO").Rows
                If Not IsDBNull(satir(0)) Then
                    hst(satir(0)) = satir(1).ToString
                    adlar.Add(satir(1).ToString)
                End If
            Next
            If yeni_ekle Then adlar.Add(dil_Sec.MsgBox_Mesaj(box.FindForm, "yeni") & "...")
            otomatik_tamamla(box, adlar)
        Catch ex As Exception
            hata_yaz(ex, "auto_Complate_text", sql)
        End Try
        Return hst
    End Function

    ''' <summary>Fills target with stock ID -> name and keeps the names in stok_adlari.</summary>
    Public Sub STOK_ADALARI(ByVal target As Hashtable)
        Try
            Dim adlar As New AutoCompleteStringCollection
            target.Clear()
            For Each satir As DataRow In data_table("SELECT ID,ADI FROM STOK", "STOK").Rows
                target(satir(0)) = satir(1).ToString
                adlar.Add(satir(1).ToString)
            Next
            stok_adlari = adlar
        Catch ex As Exception
            hata_yaz(ex, "STOK_ADALARI")
        End Try
    End Sub

    Public Sub auto_Complate_text_hazirHastable_stok(ByVal box As TextBox)
        otomatik_tamamla(box, stok_adlari)
    End Sub

    ''' <summary>Fills target with barcode -> stock name and keeps the names in stok_barkodlari.</summary>
    Public Sub STOKBARKODLARI(ByVal target As Hashtable)
        Try
            Dim adlar As New AutoCompleteStringCollection
            target.Clear()
            For Each satir As DataRow In data_table("SELECT STOKBARKOD.BARKOD, STOK.ADI FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID", "STOKBARKOD").Rows
                If Not IsDBNull(satir(0)) Then
                    target(satir(0).ToString) = satir(1).ToString
                    adlar.Add(satir(1).ToString)
                End If
            Next
            stok_barkodlari = adlar
        Catch ex As Exception
            hata_yaz(ex, "STOKBARKODLARI")
        End Try
    End Sub

    Public Sub auto_Complate_text_hazirHastable_stok_barkod(ByVal box As TextBox)
        otomatik_tamamla(box, stok_barkodlari)
    End Sub

    Private Sub otomatik_tamamla(ByVal box As TextBox, ByVal adlar As AutoCompleteStringCollection)
        Try
            box.AutoCompleteCustomSource = adlar
            box.AutoCompleteSource = AutoCompleteSource.CustomSource
            box.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Catch ex As Exception
            hata_yaz(ex, "otomatik_tamamla")
        End Try
    End Sub

#End Region

#Region "yazma"

    ''' <summary>Runs a statement or batch; True when it ran.</summary>
    Public Function kaydet_Satir(ByVal sql As String) As Boolean
        Try
            Using b As SqlConnection = yeni_baglanti()
                Using cmd As New SqlCommand(sql, b)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            hata_yaz(ex, "kaydet_Satir", sql)
            Return False
        End Try
    End Function

    ''' <summary>Runs an INSERT ... SELECT ... SCOPE_IDENTITY() batch and returns the id (0 on failure).</summary>
    Public Function kaydet_Satir_ver(ByVal sql As String) As Integer
        Try
            Using b As SqlConnection = yeni_baglanti()
                Using cmd As New SqlCommand(sql, b)
                    Dim sonuc As Object = cmd.ExecuteScalar()
                    If sonuc Is Nothing OrElse IsDBNull(sonuc) Then Return 0
                    Return Convert.ToInt32(sonuc)
                End Using
            End Using
        Catch ex As Exception
            hata_yaz(ex, "kaydet_Satir_ver", sql)
            Return 0
        End Try
    End Function

    ''' <summary>Inserts (ID 0/"0"/""), updates (other ID) or deletes one row; E = id or "E".</summary>
    Public Sub row_Save(ByVal table As String, ByVal values As Hashtable, ByVal islem As Tur)
        E = "E"
        Try
            Using b As SqlConnection = yeni_baglanti()
                E = satir_isle(b, Nothing, table, values, islem = Tur.Sil, Nothing)
            End Using
        Catch ex As Exception
            E = "E"
            hata_yaz(ex, "row_Save " & table)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a list of Hashtables in order in one transaction. TABLO names the table, IS = "SIL"
    ''' deletes (every row of TABLO when it has neither an ID key nor any other), the value
    ''' "FOREGEN_KEY" becomes the id of the first entry. E = that id or "E".
    ''' </summary>
    Public Sub row_Save_TRANS(ByVal rows As ArrayList)
        E = "E"
        Try
            Using b As SqlConnection = yeni_baglanti()
                Dim tr As SqlTransaction = b.BeginTransaction()
                Try
                    Dim ilk_id As String = Nothing
                    For Each ht As Hashtable In rows
                        Dim sil As Boolean = String.Equals(ht("IS") & "", "SIL", StringComparison.OrdinalIgnoreCase)
                        Dim id As String = satir_isle(b, tr, ht("TABLO").ToString, ht, sil, ilk_id)
                        If ilk_id Is Nothing Then ilk_id = id
                    Next
                    tr.Commit()
                    E = If(ilk_id, "0")
                Catch ex As Exception
                    E = "E"
                    hata_yaz(ex, "row_Save_TRANS")
                    Try
                        tr.Rollback()
                    Catch ex2 As Exception
                        hata_yaz(ex2, "row_Save_TRANS rollback")
                    End Try
                End Try
            End Using
        Catch ex As Exception
            E = "E"
            hata_yaz(ex, "row_Save_TRANS")
        End Try
    End Sub

    ''' <summary>Runs one row with parameters; returns its id. Throws on failure (callers catch).</summary>
    Private Function satir_isle(ByVal b As SqlConnection, ByVal tr As SqlTransaction, ByVal tablo As String,
                                ByVal ht As Hashtable, ByVal sil As Boolean, ByVal ilk_id As String) As String
        Dim kolon_tipleri As Dictionary(Of String, Type) = kolonlari_al(b, tr, tablo)
        Dim id As Object = ht("ID")
        Dim yeni As Boolean = id Is Nothing OrElse IsDBNull(id) OrElse id.ToString.Trim = "" OrElse id.ToString.Trim = "0"
        Dim cmd As New SqlCommand("", b, tr)
        Dim kolonlar As New List(Of String)

        For Each anahtar As String In ht.Keys
            Dim ust As String = anahtar.ToUpperInvariant
            If ust = "ID" OrElse ust = "TABLO" OrElse ust = "IS" Then Continue For
            Dim deger As Object = ht(anahtar)
            If ilk_id IsNot Nothing AndAlso TypeOf deger Is String AndAlso deger = "FOREGEN_KEY" Then deger = ilk_id
            Dim tip As Type = Nothing
            If kolon_tipleri IsNot Nothing AndAlso kolon_tipleri.ContainsKey(ust) Then tip = kolon_tipleri(ust)
            cmd.Parameters.AddWithValue("@p" & kolonlar.Count, deger_cevir(deger, tip))
            kolonlar.Add(anahtar)
        Next

        If sil Then
            Dim kosul As New List(Of String)
            If Not yeni Then
                cmd.Parameters.AddWithValue("@ID", deger_cevir(id, GetType(Integer)))
                kosul.Add("ID = @ID")
            Else
                For i As Integer = 0 To kolonlar.Count - 1
                    kosul.Add("[" & kolonlar(i) & "] = @p" & i)
                Next
            End If
            If kosul.Count = 0 AndAlso ht.ContainsKey("ID") Then Throw New ArgumentException("DELETE without a key: " & tablo)
            cmd.CommandText = "DELETE FROM [" & tablo & "]" & If(kosul.Count = 0, "", " WHERE " & String.Join(" AND ", kosul))
            cmd.ExecuteNonQuery()
            Return If(yeni, "0", id.ToString.Trim)
        ElseIf yeni Then
            Dim adlar As New List(Of String), parametreler As New List(Of String)
            For i As Integer = 0 To kolonlar.Count - 1
                adlar.Add("[" & kolonlar(i) & "]")
                parametreler.Add("@p" & i)
            Next
            cmd.CommandText = "INSERT INTO [" & tablo & "] (" & String.Join(",", adlar) & ") VALUES (" & String.Join(",", parametreler) & "); SELECT SCOPE_IDENTITY()"
            Dim sonuc As Object = cmd.ExecuteScalar()
            If sonuc Is Nothing OrElse IsDBNull(sonuc) Then Return "0"
            Return Convert.ToInt64(sonuc).ToString
        Else
            cmd.Parameters.AddWithValue("@ID", deger_cevir(id, GetType(Integer)))
            If kolonlar.Count > 0 Then
                Dim atamalar As New List(Of String)
                For i As Integer = 0 To kolonlar.Count - 1
                    atamalar.Add("[" & kolonlar(i) & "] = @p" & i)
                Next
                cmd.CommandText = "UPDATE [" & tablo & "] SET " & String.Join(",", atamalar) & " WHERE ID = @ID"
                cmd.ExecuteNonQuery()
            End If
            Return id.ToString.Trim
        End If
    End Function

    ''' <summary>Column name (upper case) -> .NET type of a table, Nothing when it cannot be read.</summary>
    Private Function kolonlari_al(ByVal b As SqlConnection, ByVal tr As SqlTransaction, ByVal tablo As String) As Dictionary(Of String, Type)
        Try
            Using cmd As New SqlCommand("SELECT * FROM [" & tablo & "] WHERE 1 = 0", b, tr)
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    Dim kolonlar As New Dictionary(Of String, Type)
                    For i As Integer = 0 To dr.FieldCount - 1
                        kolonlar(dr.GetName(i).ToUpperInvariant) = dr.GetFieldType(i)
                    Next
                    Return kolonlar
                End Using
            End Using
        Catch ex As Exception
            ' A failed statement can doom a transaction; then the row itself fails and rolls back.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Converts a Hashtable value to the column's type: texts from the screens ("12.50", "True",
    ''' dates in the current culture, "" for an empty box) become numbers, bits, dates or NULL.
    ''' </summary>
    Private Function deger_cevir(ByVal deger As Object, ByVal tip As Type) As Object
        If deger Is Nothing OrElse IsDBNull(deger) Then Return DBNull.Value
        If tip Is Nothing Then Return deger
        Try
            If tip Is GetType(String) Then Return deger.ToString
            If TypeOf deger Is String Then
                Dim s As String = deger.ToString.Trim
                If s = "" Then
                    ' An empty box: 0 or False for numbers and bits, as SQL Server reads '' for int
                    ' and bit; NULL for dates.
                    If tip Is GetType(Boolean) Then Return False
                    If tip.IsPrimitive OrElse tip Is GetType(Decimal) Then Return Convert.ChangeType(0, tip)
                    Return DBNull.Value
                End If
                If tip Is GetType(Boolean) Then
                    Dim bit As Boolean
                    If Boolean.TryParse(s, bit) Then Return bit
                    Return Decimal.Parse(s, NumberStyles.Any, CultureInfo.InvariantCulture) <> 0
                End If
                If tip Is GetType(DateTime) Then
                    Dim tarih As DateTime
                    If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, tarih) Then Return tarih
                    Return DateTime.Parse(s, CultureInfo.InvariantCulture)
                End If
                If tip.IsPrimitive OrElse tip Is GetType(Decimal) Then
                    Dim sayi As Decimal = Decimal.Parse(s, NumberStyles.Any, CultureInfo.InvariantCulture)
                    Return Convert.ChangeType(sayi, tip, CultureInfo.InvariantCulture)
                End If
                Return deger
            End If
            If TypeOf deger Is IConvertible Then Return Convert.ChangeType(deger, tip, CultureInfo.InvariantCulture)
        Catch ex As Exception
            ' Left as it came; the database reports it if it really does not fit.
        End Try
        Return deger
    End Function

#End Region

#Region "masalar"

    ''' <summary>Locks (kullanima_kapat) or releases (kullanima_ac) a table; 0 means Aktif_masaNo.</summary>
    Public Sub masa_kapat_ac(ByVal islem As kapat_ac, ByVal masaId As Object)
        Dim masa As Integer = masa_no(masaId)
        If islem = kapat_ac.kullanima_kapat Then
            parametreli_calistir("DELETE FROM KAPALI WHERE MASAID = @MASAID; INSERT INTO KAPALI (MASAID, KASANO) VALUES (@MASAID, @KASANO)", "masa_kapat_ac", masa)
        Else
            parametreli_calistir("DELETE FROM KAPALI WHERE MASAID = @MASAID", "masa_kapat_ac", masa)
        End If
    End Sub

    ''' <summary>True when another till holds the table.</summary>
    Public Function masa_kapalimi(ByVal masaId As Object) As Boolean
        Return sayi_var("SELECT COUNT(MASAID) FROM KAPALI WHERE MASAID = @MASAID AND KASANO <> @KASANO", "masa_kapalimi", masa_no(masaId))
    End Function

    ''' <summary>True when the table has an open (temporary) ticket.</summary>
    Public Function masa_dolumu(ByVal masaNo As Object) As Boolean
        Return sayi_var("SELECT COUNT(ID) FROM GECICIBASLIK WHERE MASAID = @MASAID", "masa_dolumu", masa_no(masaNo))
    End Function

    ''' <summary>Releases the tables this till holds.</summary>
    Public Sub masalari_kullanima_Ac()
        parametreli_calistir("DELETE FROM KAPALI WHERE KASANO = @KASANO", "masalari_kullanima_Ac", 0)
    End Sub

    Public Sub tum_masalari_kullanima_Ac()
        parametreli_calistir("DELETE FROM KAPALI", "tum_masalari_kullanima_Ac", 0)
    End Sub

    Private Function masa_no(ByVal masaId As Object) As Integer
        Dim masa As Integer = 0
        If masaId IsNot Nothing AndAlso IsNumeric(masaId) Then masa = CInt(masaId)
        If masa = 0 Then masa = Aktif_masaNo
        Return masa
    End Function

    Private Function masa_komutu(ByVal b As SqlConnection, ByVal sql As String, ByVal masa As Integer) As SqlCommand
        Dim cmd As New SqlCommand(sql, b)
        If sql.Contains("@MASAID") Then cmd.Parameters.AddWithValue("@MASAID", masa)
        If sql.Contains("@KASANO") Then cmd.Parameters.AddWithValue("@KASANO", KASANO)
        Return cmd
    End Function

    Private Sub parametreli_calistir(ByVal sql As String, ByVal nerden As String, ByVal masa As Integer)
        Try
            Using b As SqlConnection = yeni_baglanti()
                masa_komutu(b, sql, masa).ExecuteNonQuery()
            End Using
        Catch ex As Exception
            hata_yaz(ex, nerden)
        End Try
    End Sub

    Private Function sayi_var(ByVal sql As String, ByVal nerden As String, ByVal masa As Integer) As Boolean
        Try
            Using b As SqlConnection = yeni_baglanti()
                Dim sonuc As Object = masa_komutu(b, sql, masa).ExecuteScalar()
                Return sonuc IsNot Nothing AndAlso Not IsDBNull(sonuc) AndAlso Convert.ToDecimal(sonuc) > 0
            End Using
        Catch ex As Exception
            hata_yaz(ex, nerden)
            Return False
        End Try
    End Function

#End Region

#Region "barkod"

    ''' <summary>body followed by its GS1 mod-10 check digit (EAN-8 with 7 digits, EAN-13 with 12).</summary>
    Public Function barkod_Checksum(ByVal body As String, ByVal length As Integer) As String
        Try
            body = body.Trim
            Dim toplam As Integer = 0
            ' From the right, digits are weighted 3, 1, 3, 1, ...
            For i As Integer = 0 To length - 2
                Dim rakam As Integer = AscW(body(length - 2 - i)) - AscW("0"c)
                If rakam < 0 OrElse rakam > 9 Then Return ""
                toplam += If(i Mod 2 = 0, 3 * rakam, rakam)
            Next
            Return body.Substring(0, length - 1) & ((10 - toplam Mod 10) Mod 10).ToString
        Catch ex As Exception
            hata_yaz(ex, "barkod_Checksum", body)
            Return ""
        End Try
    End Function

#End Region

#Region "net"

    ' The remote server is reached with genleDegiskenler.zaman, exactly as the program decodes
    ' it at start-up. When it cannot be reached these members return quietly.

    Public Sub barkod_hastable_net(ByVal target As Hashtable)
        Try
            Dim gelen As New Hashtable
            Using b As New SqlConnection(zaman)
                b.Open()
                Using cmd As New SqlCommand("SELECT BARKOD, AD FROM URUN", b)
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        While dr.Read
                            If Not dr.IsDBNull(0) Then gelen(dr(0).ToString) = dr(1).ToString
                        End While
                    End Using
                End Using
            End Using
            For Each x As DictionaryEntry In gelen
                target(x.Key) = x.Value
            Next
        Catch ex As Exception
        End Try
    End Sub

    Public Function Degerver_net(ByVal sql As String) As String
        If String.IsNullOrEmpty(zaman) Then Return ""
        Return tek_deger(zaman, sql, False)
    End Function

    Public Sub kaydet_Satir_net(ByVal barkod As String, ByVal ad As String)
        net_calistir("INSERT INTO URUN (BARKOD, AD) SELECT @BARKOD, @AD WHERE NOT EXISTS (SELECT BARKOD FROM URUN WHERE BARKOD = @BARKOD)", "@BARKOD", barkod, "@AD", ad)
    End Sub

    ''' <summary>"True" only when the remote server lists this till (_CpuId) as registered.</summary>
    Public Function kayit_karmi() As String
        Try
            Using b As New SqlConnection(zaman)
                b.Open()
                Using cmd As New SqlCommand("SELECT COUNT(CPUID) FROM KAYIT WHERE CPUID = @CPUID", b)
                    cmd.Parameters.AddWithValue("@CPUID", _CpuId & "")
                    If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then Return "True"
                End Using
            End Using
        Catch ex As Exception
        End Try
        Return "False"
    End Function

    ''' <summary>Removes this till's registration from the remote server.</summary>
    Public Sub kaydet_Satir_L()
        net_calistir("DELETE FROM KAYIT WHERE CPUID = @CPUID", "@CPUID", _CpuId & "")
    End Sub

    Private Sub net_calistir(ByVal sql As String, ParamArray ByVal parametreler() As Object)
        Try
            Using b As New SqlConnection(zaman)
                b.Open()
                Using cmd As New SqlCommand(sql, b)
                    parametre_ekle(cmd, parametreler)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>Parameters given as name, value, name, value ... (Nothing as NULL).</summary>
    Private Shared Sub parametre_ekle(ByVal cmd As SqlCommand, ByVal parametreler() As Object)
        For i As Integer = 0 To parametreler.Length - 2 Step 2
            cmd.Parameters.AddWithValue(parametreler(i).ToString, If(parametreler(i + 1), DBNull.Value))
        Next
    End Sub

    Private Sub hata_yaz(ByVal ex As Exception, ByVal nerden As String, Optional ByVal sql As String = "")
        Try
            Dim hata As New Errorr
            hata.WriteLog("DAL." & nerden & " " & ex.Message, sql)
        Catch
        End Try
    End Sub

End Class
