' Stand-in for the FastReport report engine, which is not to be had here. Only what
' src/fastreportCLS.vb uses: Load(frx), Dictionary.Connections(0).ConnectionString,
' RegisterData(DataTable, name), PrintSettings.ShowDialog, Print, Show (a preview that can print), Design, and Dispose (a Component).
' The .frx is read as XML: an element with a ConnectionString attribute is a connection;
' an element whose name ends in "Band" is a band, its child elements with a Text attribute
' are its cells, and a band with a DataSource attribute repeats for every row of the table
' registered under that name. [TABLE.COLUMN] or [COLUMN] in a cell is the row's value.
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Xml

Namespace FastReport

    Public Class Baglanti
        Public Property ConnectionString As String
    End Class

    Public Class RaporSozlugu
        Public ReadOnly Property Connections As New List(Of Baglanti)
    End Class

    Public Class YaziciAyarlari
        Public Property ShowDialog As Boolean
    End Class

    Friend Class Bant
        Public VeriKaynagi As String
        Public ReadOnly Hucreler As New List(Of String)
    End Class

    Public Class Report
        Inherits System.ComponentModel.Component
        Private Shared ReadOnly Ifade As New Regex("\[([^\[\]]+)\]")

        Public ReadOnly Property Dictionary As New RaporSozlugu
        Public ReadOnly Property PrintSettings As New YaziciAyarlari

        Private dosya As String
        Private ReadOnly bantlar As New List(Of Bant)
        Private ReadOnly tablolar As New List(Of DataTable)

        Public Sub Load(dosyaAdi As String)
            Dim xml As New XmlDocument()
            ' Read through a file stream, not as a URI, so a path with backslashes opens under Mono too.
            Using akis As Stream = File.OpenRead(dosyaAdi)
                xml.Load(akis)
            End Using
            dosya = dosyaAdi
            Dictionary.Connections.Clear()
            bantlar.Clear()
            For Each el As XmlElement In xml.GetElementsByTagName("*")
                If el.HasAttribute("ConnectionString") Then
                    Dictionary.Connections.Add(New Baglanti With {.ConnectionString = el.GetAttribute("ConnectionString")})
                End If
                If el.LocalName.EndsWith("Band") Then
                    Dim b As New Bant With {.VeriKaynagi = If(el.HasAttribute("DataSource"), el.GetAttribute("DataSource"), Nothing)}
                    For Each c As XmlNode In el.ChildNodes
                        Dim h As XmlElement = TryCast(c, XmlElement)
                        If h IsNot Nothing AndAlso h.HasAttribute("Text") Then b.Hucreler.Add(h.GetAttribute("Text"))
                    Next
                    bantlar.Add(b)
                End If
            Next
        End Sub

        Public Sub RegisterData(tablo As DataTable, adi As String)
            tablo.TableName = adi
            tablolar.RemoveAll(Function(t) String.Equals(t.TableName, adi, StringComparison.OrdinalIgnoreCase))
            tablolar.Add(tablo)
        End Sub

        Private Function Tablo(adi As String) As DataTable
            For Each t As DataTable In tablolar
                If String.Equals(t.TableName, adi, StringComparison.OrdinalIgnoreCase) Then Return t
            Next
            Return If(tablolar.Count > 0, tablolar(0), Nothing)
        End Function

        Private Shared Function Doldur(b As Bant, satir As DataRow) As String()
            Dim sonuc As New List(Of String)
            For Each metin As String In b.Hucreler
                sonuc.Add(Ifade.Replace(metin, Function(m As Match) As String
                                                   Dim kolon As String = m.Groups(1).Value
                                                   kolon = kolon.Substring(kolon.LastIndexOf("."c) + 1)
                                                   If satir Is Nothing OrElse Not satir.Table.Columns.Contains(kolon) Then Return m.Value
                                                   Return Convert.ToString(satir(kolon))
                                               End Function))
            Next
            Return sonuc.ToArray()
        End Function

        ' The report's lines in order: every band once, a data band once per row of its table.
        Private Function Satirlar() As List(Of String())
            Dim sonuc As New List(Of String())
            For Each b As Bant In bantlar
                If b.VeriKaynagi Is Nothing Then
                    Dim t As DataTable = Tablo("")
                    sonuc.Add(Doldur(b, If(t IsNot Nothing AndAlso t.Rows.Count > 0, t.Rows(0), Nothing)))
                Else
                    Dim t As DataTable = Tablo(b.VeriKaynagi)
                    If t IsNot Nothing Then
                        For Each r As DataRow In t.Rows
                            sonuc.Add(Doldur(b, r))
                        Next
                    End If
                End If
            Next
            Return sonuc
        End Function

        Public Sub Print()
            Dim belge As New PrintDocument()
            belge.DocumentName = Path.GetFileNameWithoutExtension(dosya)
            If PrintSettings.ShowDialog Then
                Using pd As New PrintDialog()
                    pd.Document = belge
                    pd.UseEXDialog = True
                    If pd.ShowDialog() <> DialogResult.OK Then Exit Sub
                End Using
            End If
            Dim satirlar As List(Of String()) = Me.Satirlar()
            Dim sira As Integer = 0
            Using f As New Font("Arial", 9)
                ' Each column as wide as its widest text (in hundredths of an inch, measured off the
                ' printer), narrowed together to fit the page.
                Dim genislikler As New List(Of Single)
                Using resim As New Bitmap(1, 1), olcu As Graphics = Graphics.FromImage(resim)
                    olcu.PageUnit = GraphicsUnit.Inch
                    For Each satir As String() In satirlar
                        For i As Integer = 0 To satir.Length - 1
                            If i = genislikler.Count Then genislikler.Add(0)
                            genislikler(i) = Math.Max(genislikler(i), 100 * olcu.MeasureString(satir(i) & "  ", f).Width)
                        Next
                    Next
                End Using
                AddHandler belge.PrintPage,
                    Sub(s As Object, e As PrintPageEventArgs)
                        Dim alan As Rectangle = e.MarginBounds
                        ' Mono's printing draws in points (1/72 inch), the page's bounds are in hundredths.
                        If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.ScaleTransform(0.72F, 0.72F)
                        Dim yukseklik As Single = f.GetHeight(e.Graphics)
                        Dim y As Single = alan.Top
                        Dim oran As Single = CSng(Math.Min(1, alan.Width / Math.Max(1, genislikler.Sum())))
                        While sira < satirlar.Count AndAlso y + yukseklik <= alan.Bottom
                            Dim hucreler As String() = satirlar(sira)
                            Dim x As Single = alan.Left
                            For i As Integer = 0 To hucreler.Length - 1
                                ' At a point, not in a rectangle: Mono prints text laid out in a rectangle as nothing.
                                e.Graphics.DrawString(hucreler(i), f, Brushes.Black, x, y)
                                x += genislikler(i) * oran
                            Next
                            y += yukseklik
                            sira += 1
                        End While
                        e.HasMorePages = sira < satirlar.Count
                    End Sub
                belge.Print()
            End Using
        End Sub

        Public Sub Show()
            Dim onizleme As New Form()
            onizleme.Text = Path.GetFileNameWithoutExtension(dosya)
            onizleme.Size = New Size(800, 600)
            Dim grd As New DataGridView()
            grd.Dock = DockStyle.Fill
            grd.ReadOnly = True
            grd.AllowUserToAddRows = False
            grd.RowHeadersVisible = False
            grd.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Dim veriBandi As Bant = bantlar.Find(Function(b) b.VeriKaynagi IsNot Nothing)
            Dim satirlar As List(Of String()) = Me.Satirlar()
            Dim kolonSayisi As Integer = 1
            For Each s As String() In satirlar
                kolonSayisi = Math.Max(kolonSayisi, s.Length)
            Next
            For i As Integer = 0 To kolonSayisi - 1
                Dim baslik As String = ""
                If veriBandi IsNot Nothing AndAlso i < veriBandi.Hucreler.Count Then
                    baslik = Ifade.Replace(veriBandi.Hucreler(i), Function(m As Match) m.Groups(1).Value.Substring(m.Groups(1).Value.LastIndexOf("."c) + 1))
                End If
                grd.Columns.Add("k" & i, baslik)
            Next
            For Each s As String() In satirlar
                grd.Rows.Add(s)
            Next
            ' The preview's print button, which PrintSettings.ShowDialog set before Show is for.
            Dim yazdir As New Button()
            yazdir.Text = "Yazdır"
            yazdir.Dock = DockStyle.Top
            AddHandler yazdir.Click, Sub() Print()
            onizleme.Controls.Add(grd)
            onizleme.Controls.Add(yazdir)
            onizleme.Show()
        End Sub

        ' The template is opened as plain text; Kaydet writes it back and reloads it.
        Public Sub Design()
            Using tasarim As New Form()
                tasarim.Text = dosya
                tasarim.Size = New Size(800, 600)
                Dim metin As New TextBox()
                metin.Multiline = True
                metin.ScrollBars = ScrollBars.Both
                metin.WordWrap = False
                metin.Font = New Font(FontFamily.GenericMonospace, 9)
                metin.Dock = DockStyle.Fill
                metin.Text = File.ReadAllText(dosya)
                Dim kaydet As New Button()
                kaydet.Text = "Kaydet"
                kaydet.Dock = DockStyle.Bottom
                AddHandler kaydet.Click,
                    Sub()
                        File.WriteAllText(dosya, metin.Text)
                        Load(dosya)
                        tasarim.Close()
                    End Sub
                AddHandler tasarim.Shown, Sub() metin.Select(0, 0)
                tasarim.Controls.Add(metin)
                tasarim.Controls.Add(kaydet)
                tasarim.ShowDialog()
            End Using
        End Sub
    End Class

End Namespace
