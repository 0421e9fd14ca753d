Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Login
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("IXVERA.Login", GetType(Login).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property acikadisyonlardahiledilmemistir() As String
            Get
                Return ResourceManager.GetString("acikadisyonlardahiledilmemistir", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property aciklama() As String
            Get
                Return ResourceManager.GetString("aciklama", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property acilis() As String
            Get
                Return ResourceManager.GetString("acilis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property acilisadet() As String
            Get
                Return ResourceManager.GetString("acilisadet", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property acilismiktari() As String
            Get
                Return ResourceManager.GetString("acilismiktari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ad() As String
            Get
                Return ResourceManager.GetString("ad", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property adi() As String
            Get
                Return ResourceManager.GetString("adi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ADISYONACAGRINOYAZ() As String
            Get
                Return ResourceManager.GetString("ADISYONACAGRINOYAZ", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property adisyonnolari() As String
            Get
                Return ResourceManager.GetString("adisyonnolari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property adres() As String
            Get
                Return ResourceManager.GetString("adres", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property aktifadi() As String
            Get
                Return ResourceManager.GetString("aktifadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property aktifler() As String
            Get
                Return ResourceManager.GetString("aktifler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property aktiftutar() As String
            Get
                Return ResourceManager.GetString("aktiftutar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property alacak() As String
            Get
                Return ResourceManager.GetString("alacak", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property alinacakkasa() As String
            Get
                Return ResourceManager.GetString("alinacakkasa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property alinan() As String
            Get
                Return ResourceManager.GetString("alinan", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property alisagore() As String
            Get
                Return ResourceManager.GetString("alisagore", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property alisfiyati() As String
            Get
                Return ResourceManager.GetString("alisfiyati", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property altgrup() As String
            Get
                Return ResourceManager.GetString("altgrup", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property anagrup() As String
            Get
                Return ResourceManager.GetString("anagrup", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property anakasa() As String
            Get
                Return ResourceManager.GetString("anakasa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property analiz() As String
            Get
                Return ResourceManager.GetString("analiz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property anaurun() As String
            Get
                Return ResourceManager.GetString("anaurun", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ayarlarbtn() As String
            Get
                Return ResourceManager.GetString("ayarlarbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b0() As String
            Get
                Return ResourceManager.GetString("b0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b1() As String
            Get
                Return ResourceManager.GetString("b1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b2() As String
            Get
                Return ResourceManager.GetString("b2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b3() As String
            Get
                Return ResourceManager.GetString("b3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b4() As String
            Get
                Return ResourceManager.GetString("b4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b5() As String
            Get
                Return ResourceManager.GetString("b5", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b6() As String
            Get
                Return ResourceManager.GetString("b6", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b7() As String
            Get
                Return ResourceManager.GetString("b7", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b8() As String
            Get
                Return ResourceManager.GetString("b8", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property b9() As String
            Get
                Return ResourceManager.GetString("b9", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property baglantivar() As String
            Get
                Return ResourceManager.GetString("baglantivar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bakiye() As String
            Get
                Return ResourceManager.GetString("bakiye", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bankamevcudu() As String
            Get
                Return ResourceManager.GetString("bankamevcudu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property barkod() As String
            Get
                Return ResourceManager.GetString("barkod", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property barkodzatenvar() As String
            Get
                Return ResourceManager.GetString("barkodzatenvar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bc() As String
            Get
                Return ResourceManager.GetString("bc", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bekliyor() As String
            Get
                Return ResourceManager.GetString("bekliyor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property belgecarisecimi() As String
            Get
                Return ResourceManager.GetString("belgecarisecimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property belgenotu() As String
            Get
                Return ResourceManager.GetString("belgenotu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property belgeturu() As String
            Get
                Return ResourceManager.GetString("belgeturu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property birimtanimlari() As String
            Get
                Return ResourceManager.GetString("birimtanimlari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bn() As String
            Get
                Return ResourceManager.GetString("bn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bolum() As String
            Get
                Return ResourceManager.GetString("bolum", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property borc() As String
            Get
                Return ResourceManager.GetString("borc", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property bosgecilemez() As String
            Get
                Return ResourceManager.GetString("bosgecilemez", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cagrino() As String
            Get
                Return ResourceManager.GetString("cagrino", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cariadi() As String
            Get
                Return ResourceManager.GetString("cariadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property carilerdenalacaklar() As String
            Get
                Return ResourceManager.GetString("carilerdenalacaklar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property carilereborclar() As String
            Get
                Return ResourceManager.GetString("carilereborclar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property carilistesi() As String
            Get
                Return ResourceManager.GetString("carilistesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cariodemeler() As String
            Get
                Return ResourceManager.GetString("cariodemeler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property caritahsilatlar() As String
            Get
                Return ResourceManager.GetString("caritahsilatlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cariturleri() As String
            Get
                Return ResourceManager.GetString("cariturleri", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cariyok() As String
            Get
                Return ResourceManager.GetString("cariyok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cikis() As String
            Get
                Return ResourceManager.GetString("cikis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cikisgirislokasyonları() As String
            Get
                Return ResourceManager.GetString("cikisgirislokasyonları", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property cncbtn() As String
            Get
                Return ResourceManager.GetString("cncbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property com1bulunamadi() As String
            Get
                Return ResourceManager.GetString("com1bulunamadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property com6bulunamadi() As String
            Get
                Return ResourceManager.GetString("com6bulunamadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property com7bulunamadi() As String
            Get
                Return ResourceManager.GetString("com7bulunamadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_etiketturu_0() As String
            Get
                Return ResourceManager.GetString("d_etiketturu_0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_etiketturu_1() As String
            Get
                Return ResourceManager.GetString("d_etiketturu_1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_etiketturu_2() As String
            Get
                Return ResourceManager.GetString("d_etiketturu_2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_etiketturu_3() As String
            Get
                Return ResourceManager.GetString("d_etiketturu_3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_etiketturu_4() As String
            Get
                Return ResourceManager.GetString("d_etiketturu_4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_etiketturu_5() As String
            Get
                Return ResourceManager.GetString("d_etiketturu_5", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_sekli_0() As String
            Get
                Return ResourceManager.GetString("d_sekli_0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_sekli_1() As String
            Get
                Return ResourceManager.GetString("d_sekli_1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_sekli_2() As String
            Get
                Return ResourceManager.GetString("d_sekli_2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property d_sekli_3() As String
            Get
                Return ResourceManager.GetString("d_sekli_3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dahilfiyat() As String
            Get
                Return ResourceManager.GetString("dahilfiyat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dakika() As String
            Get
                Return ResourceManager.GetString("dakika", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property degisstok() As String
            Get
                Return ResourceManager.GetString("degisstok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property demodatabosalt() As String
            Get
                Return ResourceManager.GetString("demodatabosalt", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property departmanadi() As String
            Get
                Return ResourceManager.GetString("departmanadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property depoistekfisi() As String
            Get
                Return ResourceManager.GetString("depoistekfisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property depoisteklistesi() As String
            Get
                Return ResourceManager.GetString("depoisteklistesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property deposefkfisi() As String
            Get
                Return ResourceManager.GetString("deposefkfisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property deposefklistekler() As String
            Get
                Return ResourceManager.GetString("deposefklistekler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property deposefklistesi() As String
            Get
                Return ResourceManager.GetString("deposefklistesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property devir() As String
            Get
                Return ResourceManager.GetString("devir", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property devredenkasamevcudu() As String
            Get
                Return ResourceManager.GetString("devredenkasamevcudu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dogumgunu() As String
            Get
                Return ResourceManager.GetString("dogumgunu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dogumtarihievlikitarihi() As String
            Get
                Return ResourceManager.GetString("dogumtarihievlikitarihi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dosyayolu() As String
            Get
                Return ResourceManager.GetString("dosyayolu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dunkikasamevcudu() As String
            Get
                Return ResourceManager.GetString("dunkikasamevcudu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property duzelt() As String
            Get
                Return ResourceManager.GetString("duzelt", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property duzenle() As String
            Get
                Return ResourceManager.GetString("duzenle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ekfiyat() As String
            Get
                Return ResourceManager.GetString("ekfiyat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ekfiyattoplami() As String
            Get
                Return ResourceManager.GetString("ekfiyattoplami", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ekle() As String
            Get
                Return ResourceManager.GetString("ekle", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property eldekimiktar() As String
            Get
                Return ResourceManager.GetString("eldekimiktar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property email() As String
            Get
                Return ResourceManager.GetString("email", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property encoksatilanlarbtn() As String
            Get
                Return ResourceManager.GetString("encoksatilanlarbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property eskifistedegisiklik() As String
            Get
                Return ResourceManager.GetString("eskifistedegisiklik", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property etiket() As String
            Get
                Return ResourceManager.GetString("etiket", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property etiketyazBtn() As String
            Get
                Return ResourceManager.GetString("etiketyazBtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property evlilikgunu() As String
            Get
                Return ResourceManager.GetString("evlilikgunu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property evrakmevcudu() As String
            Get
                Return ResourceManager.GetString("evrakmevcudu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property excel() As String
            Get
                Return ResourceManager.GetString("excel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property extre() As String
            Get
                Return ResourceManager.GetString("extre", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fisaltinotu1() As String
            Get
                Return ResourceManager.GetString("fisaltinotu1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fisaltinotu2() As String
            Get
                Return ResourceManager.GetString("fisaltinotu2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fisaltinotu3() As String
            Get
                Return ResourceManager.GetString("fisaltinotu3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FISEDOVIZYAZ() As String
            Get
                Return ResourceManager.GetString("FISEDOVIZYAZ", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FISID() As String
            Get
                Return ResourceManager.GetString("FISID", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fisSatiriyok() As String
            Get
                Return ResourceManager.GetString("fisSatiriyok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyat() As String
            Get
                Return ResourceManager.GetString("fiyat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyat1() As String
            Get
                Return ResourceManager.GetString("fiyat1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyat2() As String
            Get
                Return ResourceManager.GetString("fiyat2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyat3() As String
            Get
                Return ResourceManager.GetString("fiyat3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyat4() As String
            Get
                Return ResourceManager.GetString("fiyat4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyat5() As String
            Get
                Return ResourceManager.GetString("fiyat5", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyatadlari() As String
            Get
                Return ResourceManager.GetString("fiyatadlari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyatdegistirme() As String
            Get
                Return ResourceManager.GetString("fiyatdegistirme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyatsec() As String
            Get
                Return ResourceManager.GetString("fiyatsec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyatsecimi() As String
            Get
                Return ResourceManager.GetString("fiyatsecimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyatsor() As String
            Get
                Return ResourceManager.GetString("fiyatsor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property fiyatyok() As String
            Get
                Return ResourceManager.GetString("fiyatyok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property garsonsec() As String
            Get
                Return ResourceManager.GetString("garsonsec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property gecicitablolarisil() As String
            Get
                Return ResourceManager.GetString("gecicitablolarisil", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property genelbilgiler() As String
            Get
                Return ResourceManager.GetString("genelbilgiler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property genelToplam() As String
            Get
                Return ResourceManager.GetString("genelToplam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property giris() As String
            Get
                Return ResourceManager.GetString("giris", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property goruntual() As String
            Get
                Return ResourceManager.GetString("goruntual", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property grubagoresatis() As String
            Get
                Return ResourceManager.GetString("grubagoresatis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property grup() As String
            Get
                Return ResourceManager.GetString("grup", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property grupsec() As String
            Get
                Return ResourceManager.GetString("grupsec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property grupsecmelisin() As String
            Get
                Return ResourceManager.GetString("grupsecmelisin", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property gundurodemeyapmayancarilerbtn() As String
            Get
                Return ResourceManager.GetString("gundurodemeyapmayancarilerbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property gundursatilayanlar() As String
            Get
                Return ResourceManager.GetString("gundursatilayanlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property gurupsec() As String
            Get
                Return ResourceManager.GetString("gurupsec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hareketler() As String
            Get
                Return ResourceManager.GetString("hareketler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hareketvar() As String
            Get
                Return ResourceManager.GetString("hareketvar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hata() As String
            Get
                Return ResourceManager.GetString("hata", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property HATAbaglikartlarcikarilmadansilinemez() As String
            Get
                Return ResourceManager.GetString("HATAbaglikartlarcikarilmadansilinemez", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property HATAbosgecilemezalanlarvar() As String
            Get
                Return ResourceManager.GetString("HATAbosgecilemezalanlarvar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hatakayityapilamadi() As String
            Get
                Return ResourceManager.GetString("hatakayityapilamadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hataolustu() As String
            Get
                Return ResourceManager.GetString("hataolustu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hazirlanan() As String
            Get
                Return ResourceManager.GetString("hazirlanan", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hesapla() As String
            Get
                Return ResourceManager.GetString("hesapla", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hesapmakinasi() As String
            Get
                Return ResourceManager.GetString("hesapmakinasi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hiziliodeme() As String
            Get
                Return ResourceManager.GetString("hiziliodeme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property hizliodeme() As String
            Get
                Return ResourceManager.GetString("hizliodeme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iadealinanurunler() As String
            Get
                Return ResourceManager.GetString("iadealinanurunler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iadeurunsayisi() As String
            Get
                Return ResourceManager.GetString("iadeurunsayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iban() As String
            Get
                Return ResourceManager.GetString("iban", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ikramdedilenurunler() As String
            Get
                Return ResourceManager.GetString("ikramdedilenurunler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ikramurunsayisi() As String
            Get
                Return ResourceManager.GetString("ikramurunsayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property il() As String
            Get
                Return ResourceManager.GetString("il", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ilce() As String
            Get
                Return ResourceManager.GetString("ilce", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ililce() As String
            Get
                Return ResourceManager.GetString("ililce", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ilktarih() As String
            Get
                Return ResourceManager.GetString("ilktarih", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property indirim() As String
            Get
                Return ResourceManager.GetString("indirim", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptaiedilenfissayisi() As String
            Get
                Return ResourceManager.GetString("iptaiedilenfissayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptal() As String
            Get
                Return ResourceManager.GetString("iptal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptaledilenurunler() As String
            Get
                Return ResourceManager.GetString("iptaledilenurunler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptaller() As String
            Get
                Return ResourceManager.GetString("iptaller", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptalsebebi() As String
            Get
                Return ResourceManager.GetString("iptalsebebi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptalsebebinedir() As String
            Get
                Return ResourceManager.GetString("iptalsebebinedir", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptalsebepleri() As String
            Get
                Return ResourceManager.GetString("iptalsebepleri", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property iptalurunsayisi() As String
            Get
                Return ResourceManager.GetString("iptalurunsayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property islemtamamlandi() As String
            Get
                Return ResourceManager.GetString("islemtamamlandi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property islemTarihi() As String
            Get
                Return ResourceManager.GetString("islemTarihi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kapat() As String
            Get
                Return ResourceManager.GetString("kapat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kapatmakistediginizdeneminmisiniz() As String
            Get
                Return ResourceManager.GetString("kapatmakistediginizdeneminmisiniz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kaptmakistiyormusunuz() As String
            Get
                Return ResourceManager.GetString("kaptmakistiyormusunuz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kar() As String
            Get
                Return ResourceManager.GetString("kar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property karmarji() As String
            Get
                Return ResourceManager.GetString("karmarji", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property karraporu() As String
            Get
                Return ResourceManager.GetString("karraporu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property karsilamamesaji() As String
            Get
                Return ResourceManager.GetString("karsilamamesaji", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kartadi() As String
            Get
                Return ResourceManager.GetString("kartadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kartlar() As String
            Get
                Return ResourceManager.GetString("kartlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kartodeme() As String
            Get
                Return ResourceManager.GetString("kartodeme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property karttinitim() As String
            Get
                Return ResourceManager.GetString("karttinitim", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kasa() As String
            Get
                Return ResourceManager.GetString("kasa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kasaayarlari() As String
            Get
                Return ResourceManager.GetString("kasaayarlari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kasadefteribtn() As String
            Get
                Return ResourceManager.GetString("kasadefteribtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kasamevcudu() As String
            Get
                Return ResourceManager.GetString("kasamevcudu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kasano() As String
            Get
                Return ResourceManager.GetString("kasano", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kasaVirman() As String
            Get
                Return ResourceManager.GetString("kasaVirman", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kayit() As String
            Get
                Return ResourceManager.GetString("kayit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kayityapilamadi() As String
            Get
                Return ResourceManager.GetString("kayityapilamadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kayityapildi() As String
            Get
                Return ResourceManager.GetString("kayityapildi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kesilenfissayisi() As String
            Get
                Return ResourceManager.GetString("kesilenfissayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kimnerdenlokasyon() As String
            Get
                Return ResourceManager.GetString("kimnerdenlokasyon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kisayoldagozukur() As String
            Get
                Return ResourceManager.GetString("kisayoldagozukur", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kisi() As String
            Get
                Return ResourceManager.GetString("kisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kisiSayisi() As String
            Get
                Return ResourceManager.GetString("kisiSayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kullanici() As String
            Get
                Return ResourceManager.GetString("kullanici", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kullanicimi() As String
            Get
                Return ResourceManager.GetString("kullanicimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kullanimsuresi() As String
            Get
                Return ResourceManager.GetString("kullanimsuresi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property kurlarbtn() As String
            Get
                Return ResourceManager.GetString("kurlarbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property limitindirim() As String
            Get
                Return ResourceManager.GetString("limitindirim", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property listeyaz() As String
            Get
                Return ResourceManager.GetString("listeyaz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property lokasyon() As String
            Get
                Return ResourceManager.GetString("lokasyon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property lokasyonlar() As String
            Get
                Return ResourceManager.GetString("lokasyonlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property lokasyonsecilmekzorunda() As String
            Get
                Return ResourceManager.GetString("lokasyonsecilmekzorunda", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property malidegeriyoktur() As String
            Get
                Return ResourceManager.GetString("malidegeriyoktur", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masa() As String
            Get
                Return ResourceManager.GetString("masa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masaacik() As String
            Get
                Return ResourceManager.GetString("masaacik", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masaadi() As String
            Get
                Return ResourceManager.GetString("masaadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masadolu() As String
            Get
                Return ResourceManager.GetString("masadolu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masasecilmedi() As String
            Get
                Return ResourceManager.GetString("masasecilmedi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masaya0kisi() As String
            Get
                Return ResourceManager.GetString("masaya0kisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masayuksekligiayarlansinmi() As String
            Get
                Return ResourceManager.GetString("masayuksekligiayarlansinmi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property masrafsonrasikar() As String
            Get
                Return ResourceManager.GetString("masrafsonrasikar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menulistesi() As String
            Get
                Return ResourceManager.GetString("menulistesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menusatis() As String
            Get
                Return ResourceManager.GetString("menusatis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menuurunsecimi() As String
            Get
                Return ResourceManager.GetString("menuurunsecimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property mevcut() As String
            Get
                Return ResourceManager.GetString("mevcut", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property miktar() As String
            Get
                Return ResourceManager.GetString("miktar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property musreikartno() As String
            Get
                Return ResourceManager.GetString("musreikartno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property musterikartbaslangic() As String
            Get
                Return ResourceManager.GetString("musterikartbaslangic", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property mutfaktaniptal() As String
            Get
                Return ResourceManager.GetString("mutfaktaniptal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property mutfakyazicimi() As String
            Get
                Return ResourceManager.GetString("mutfakyazicimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property no() As String
            Get
                Return ResourceManager.GetString("no", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notu() As String
            Get
                Return ResourceManager.GetString("notu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notx() As String
            Get
                Return ResourceManager.GetString("notx", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property odemeatdetay() As String
            Get
                Return ResourceManager.GetString("odemeatdetay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property odemeler() As String
            Get
                Return ResourceManager.GetString("odemeler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property odemelertoplami() As String
            Get
                Return ResourceManager.GetString("odemelertoplami", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property odemetipleri() As String
            Get
                Return ResourceManager.GetString("odemetipleri", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property odemeturlerinegore() As String
            Get
                Return ResourceManager.GetString("odemeturlerinegore", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property odenemevariptalyok() As String
            Get
                Return ResourceManager.GetString("odenemevariptalyok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property okbtn() As String
            Get
                Return ResourceManager.GetString("okbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property olustur() As String
            Get
                Return ResourceManager.GetString("olustur", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property oncebirbirimsecmelisin() As String
            Get
                Return ResourceManager.GetString("oncebirbirimsecmelisin", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property paketaktar() As String
            Get
                Return ResourceManager.GetString("paketaktar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property parabirimi() As String
            Get
                Return ResourceManager.GetString("parabirimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property parabirimleri() As String
            Get
                Return ResourceManager.GetString("parabirimleri", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property parametler() As String
            Get
                Return ResourceManager.GetString("parametler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property pasifadi() As String
            Get
                Return ResourceManager.GetString("pasifadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property pasifler() As String
            Get
                Return ResourceManager.GetString("pasifler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property pasiftutar() As String
            Get
                Return ResourceManager.GetString("pasiftutar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property personel() As String
            Get
                Return ResourceManager.GetString("personel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property pesinsatiscarisi() As String
            Get
                Return ResourceManager.GetString("pesinsatiscarisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property plaka() As String
            Get
                Return ResourceManager.GetString("plaka", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property plukoduverbtn() As String
            Get
                Return ResourceManager.GetString("plukoduverbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property pos() As String
            Get
                Return ResourceManager.GetString("pos", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property promasyon_0() As String
            Get
                Return ResourceManager.GetString("promasyon_0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property promasyon_1() As String
            Get
                Return ResourceManager.GetString("promasyon_1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property promasyonlar() As String
            Get
                Return ResourceManager.GetString("promasyonlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property puan() As String
            Get
                Return ResourceManager.GetString("puan", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property raporayar() As String
            Get
                Return ResourceManager.GetString("raporayar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property raporlar() As String
            Get
                Return ResourceManager.GetString("raporlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property restoranmi() As String
            Get
                Return ResourceManager.GetString("restoranmi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rezervasyon() As String
            Get
                Return ResourceManager.GetString("rezervasyon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rezervasyoniptal() As String
            Get
                Return ResourceManager.GetString("rezervasyoniptal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rezervasyonliste() As String
            Get
                Return ResourceManager.GetString("rezervasyonliste", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property risklimitiasildi() As String
            Get
                Return ResourceManager.GetString("risklimitiasildi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property risklimitiasildicarisec() As String
            Get
                Return ResourceManager.GetString("risklimitiasildicarisec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property saat() As String
            Get
                Return ResourceManager.GetString("saat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sabitler() As String
            Get
                Return ResourceManager.GetString("sabitler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property satiriptal() As String
            Get
                Return ResourceManager.GetString("satiriptal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property satisagore() As String
            Get
                Return ResourceManager.GetString("satisagore", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property satiselemani() As String
            Get
                Return ResourceManager.GetString("satiselemani", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property satiselemanibtn() As String
            Get
                Return ResourceManager.GetString("satiselemanibtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property satisfisi() As String
            Get
                Return ResourceManager.GetString("satisfisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sayimlistesi() As String
            Get
                Return ResourceManager.GetString("sayimlistesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sayisaldegergirmelisiniz() As String
            Get
                Return ResourceManager.GetString("sayisaldegergirmelisiniz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sec() As String
            Get
                Return ResourceManager.GetString("sec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property secilebilirurun() As String
            Get
                Return ResourceManager.GetString("secilebilirurun", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property secilirezarvasyonuac() As String
            Get
                Return ResourceManager.GetString("secilirezarvasyonuac", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property secme() As String
            Get
                Return ResourceManager.GetString("secme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property servis() As String
            Get
                Return ResourceManager.GetString("servis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sifrekullanilmis() As String
            Get
                Return ResourceManager.GetString("sifrekullanilmis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sifreuyarisi() As String
            Get
                Return ResourceManager.GetString("sifreuyarisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sil() As String
            Get
                Return ResourceManager.GetString("sil", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property silindi() As String
            Get
                Return ResourceManager.GetString("silindi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property silinemedi() As String
            Get
                Return ResourceManager.GetString("silinemedi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property silmekistediginizdeneminmisiniz() As String
            Get
                Return ResourceManager.GetString("silmekistediginizdeneminmisiniz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property siparisekranimi() As String
            Get
                Return ResourceManager.GetString("siparisekranimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property siradakibarkodean13() As String
            Get
                Return ResourceManager.GetString("siradakibarkodean13", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property siradakibarkodean8() As String
            Get
                Return ResourceManager.GetString("siradakibarkodean8", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sirano() As String
            Get
                Return ResourceManager.GetString("sirano", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sistemdeteraziurunuyok() As String
            Get
                Return ResourceManager.GetString("sistemdeteraziurunuyok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property slogan() As String
            Get
                Return ResourceManager.GetString("slogan", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sontarih() As String
            Get
                Return ResourceManager.GetString("sontarih", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sqlserverhata() As String
            Get
                Return ResourceManager.GetString("sqlserverhata", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property sqlserveryok() As String
            Get
                Return ResourceManager.GetString("sqlserveryok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stok() As String
            Get
                Return ResourceManager.GetString("stok", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokadi() As String
            Get
                Return ResourceManager.GetString("stokadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokdepartmanlari() As String
            Get
                Return ResourceManager.GetString("stokdepartmanlari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokdeposefkListesi() As String
            Get
                Return ResourceManager.GetString("stokdeposefkListesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokenvanterbtn() As String
            Get
                Return ResourceManager.GetString("stokenvanterbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokgris() As String
            Get
                Return ResourceManager.GetString("stokgris", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokgrup() As String
            Get
                Return ResourceManager.GetString("stokgrup", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokgrupadi() As String
            Get
                Return ResourceManager.GetString("stokgrupadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokgruplari() As String
            Get
                Return ResourceManager.GetString("stokgruplari", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokkart() As String
            Get
                Return ResourceManager.GetString("stokkart", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stoklar() As String
            Get
                Return ResourceManager.GetString("stoklar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokmenu() As String
            Get
                Return ResourceManager.GetString("stokmenu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokmenuistesi() As String
            Get
                Return ResourceManager.GetString("stokmenuistesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokmevcudu() As String
            Get
                Return ResourceManager.GetString("stokmevcudu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stoksayim() As String
            Get
                Return ResourceManager.GetString("stoksayim", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokSayimbtn() As String
            Get
                Return ResourceManager.GetString("stokSayimbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property stokSayimListesi() As String
            Get
                Return ResourceManager.GetString("stokSayimListesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property subehesap() As String
            Get
                Return ResourceManager.GetString("subehesap", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tahsilatBtoplam() As String
            Get
                Return ResourceManager.GetString("tahsilatBtoplam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tahsilatdetay() As String
            Get
                Return ResourceManager.GetString("tahsilatdetay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tahsilatlar() As String
            Get
                Return ResourceManager.GetString("tahsilatlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tahsilatlartoplami() As String
            Get
                Return ResourceManager.GetString("tahsilatlartoplami", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tahsiltutariniyaz() As String
            Get
                Return ResourceManager.GetString("tahsiltutariniyaz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tarih() As String
            Get
                Return ResourceManager.GetString("tarih", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tarihbelgeno() As String
            Get
                Return ResourceManager.GetString("tarihbelgeno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property telefon() As String
            Get
                Return ResourceManager.GetString("telefon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property telefoncep() As String
            Get
                Return ResourceManager.GetString("telefoncep", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property telefoncepisev() As String
            Get
                Return ResourceManager.GetString("telefoncepisev", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property terazi() As String
            Get
                Return ResourceManager.GetString("terazi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property teraziadet() As String
            Get
                Return ResourceManager.GetString("teraziadet", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property teraziadilbl() As String
            Get
                Return ResourceManager.GetString("teraziadilbl", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property terazidosya() As String
            Get
                Return ResourceManager.GetString("terazidosya", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property terazitartim1() As String
            Get
                Return ResourceManager.GetString("terazitartim1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property terazitartim2() As String
            Get
                Return ResourceManager.GetString("terazitartim2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property terazitartim3() As String
            Get
                Return ResourceManager.GetString("terazitartim3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property terazitutar() As String
            Get
                Return ResourceManager.GetString("terazitutar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toplam() As String
            Get
                Return ResourceManager.GetString("toplam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toplamCiro() As String
            Get
                Return ResourceManager.GetString("toplamCiro", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toplammasref() As String
            Get
                Return ResourceManager.GetString("toplammasref", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toplamodeme() As String
            Get
                Return ResourceManager.GetString("toplamodeme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toplamsatilanurunsayisi() As String
            Get
                Return ResourceManager.GetString("toplamsatilanurunsayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toplamTahsilat() As String
            Get
                Return ResourceManager.GetString("toplamTahsilat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property treziadetkoduverbtn() As String
            Get
                Return ResourceManager.GetString("treziadetkoduverbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property trezitartimkoduverbtn() As String
            Get
                Return ResourceManager.GetString("trezitartimkoduverbtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property trezitutarbarkoduver() As String
            Get
                Return ResourceManager.GetString("trezitutarbarkoduver", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tumdatayibosalt() As String
            Get
                Return ResourceManager.GetString("tumdatayibosalt", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tumlokasyonlar() As String
            Get
                Return ResourceManager.GetString("tumlokasyonlar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property turu() As String
            Get
                Return ResourceManager.GetString("turu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tutar() As String
            Get
                Return ResourceManager.GetString("tutar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property urun() As String
            Get
                Return ResourceManager.GetString("urun", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property urungruplarinagoresatislar() As String
            Get
                Return ResourceManager.GetString("urungruplarinagoresatislar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property urunicinfiyatgiriniz() As String
            Get
                Return ResourceManager.GetString("urunicinfiyatgiriniz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property urunleregoresatislar() As String
            Get
                Return ResourceManager.GetString("urunleregoresatislar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property urunnotsecimi() As String
            Get
                Return ResourceManager.GetString("urunnotsecimi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property urunsistemekayitlidegil() As String
            Get
                Return ResourceManager.GetString("urunsistemekayitlidegil", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property uruntanitilmamis() As String
            Get
                Return ResourceManager.GetString("uruntanitilmamis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property vazgec() As String
            Get
                Return ResourceManager.GetString("vazgec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property vergino() As String
            Get
                Return ResourceManager.GetString("vergino", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property verginodaire() As String
            Get
                Return ResourceManager.GetString("verginodaire", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property veridairesi() As String
            Get
                Return ResourceManager.GetString("veridairesi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property verilecekkasa() As String
            Get
                Return ResourceManager.GetString("verilecekkasa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property verilen() As String
            Get
                Return ResourceManager.GetString("verilen", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property virman() As String
            Get
                Return ResourceManager.GetString("virman", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property webcambtn() As String
            Get
                Return ResourceManager.GetString("webcambtn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property xraporu() As String
            Get
                Return ResourceManager.GetString("xraporu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property xyazdirurunlu() As String
            Get
                Return ResourceManager.GetString("xyazdirurunlu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property xyazdirurunsuz() As String
            Get
                Return ResourceManager.GetString("xyazdirurunsuz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yanlisdegergirdiniz() As String
            Get
                Return ResourceManager.GetString("yanlisdegergirdiniz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yanlisverginumarasi() As String
            Get
                Return ResourceManager.GetString("yanlisverginumarasi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yaz() As String
            Get
                Return ResourceManager.GetString("yaz", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yaziciadi() As String
            Get
                Return ResourceManager.GetString("yaziciadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yazicibulunamadi() As String
            Get
                Return ResourceManager.GetString("yazicibulunamadi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yaziciyol() As String
            Get
                Return ResourceManager.GetString("yaziciyol", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yazildi() As String
            Get
                Return ResourceManager.GetString("yazildi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yedekaliniyor() As String
            Get
                Return ResourceManager.GetString("yedekaliniyor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yedeklecik() As String
            Get
                Return ResourceManager.GetString("yedeklecik", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yedekyolulbl() As String
            Get
                Return ResourceManager.GetString("yedekyolulbl", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yedesikistiriyor() As String
            Get
                Return ResourceManager.GetString("yedesikistiriyor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yeni() As String
            Get
                Return ResourceManager.GetString("yeni", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yenidenac() As String
            Get
                Return ResourceManager.GetString("yenidenac", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yenifis() As String
            Get
                Return ResourceManager.GetString("yenifis", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yenigurup() As String
            Get
                Return ResourceManager.GetString("yenigurup", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yenihesaphareketi() As String
            Get
                Return ResourceManager.GetString("yenihesaphareketi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yuvarlamasayisi() As String
            Get
                Return ResourceManager.GetString("yuvarlamasayisi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property yuzde() As String
            Get
                Return ResourceManager.GetString("yuzde", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property zno() As String
            Get
                Return ResourceManager.GetString("zno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property zraporu() As String
            Get
                Return ResourceManager.GetString("zraporu", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property zraporuNotSor() As String
            Get
                Return ResourceManager.GetString("zraporuNotSor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property zyazdir() As String
            Get
                Return ResourceManager.GetString("zyazdir", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property zyazdirurunsuz() As String
            Get
                Return ResourceManager.GetString("zyazdirurunsuz", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
