''' <summary>
''' Fetches currency and gold rates from the kurlar SOAP service and turns the returned XML into
''' either a delimited text or a single buying rate. Each call builds a new client and auth header,
''' loads the service's XML into an XmlDocument, selects the Kur nodes under Kurlar by their Kod,
''' and then closes the client. On Error Resume Next lets both methods run past any failing
''' statement, so each one returns whatever it gathered up to that point.
''' </summary>
Public Class dovizkurlari
    Enum DOVIZ
        USD
        EUR
        CHF
        GBP
        DKK
        SEK
        NOK
        SAR
        JPY
        RUB
        CYB
    End Enum

    ''' <summary>
    ''' Each read calls the service again, because nothing is cached.
    ''' </summary>
    Public ReadOnly Property KUR_VER

        Get
            Return kurver()
        End Get

    End Property

    Private Function kurver() As String
        On Error Resume Next
        Dim geri_don As String = ""
        Dim Kullanici As New kurlar.AuthHeader
        Kullanici.Username = "YOUR_SERVICE_USERNAME"
        Kullanici.Password = "YOUR_SERVICE_PASSWORD"

        Dim WebServis As New kurlar.DataServiceSoapClient
        Dim Doc As New Xml.XmlDocument
        Dim USD_EUR_NodeList As Xml.XmlNodeList
        Dim GOLD_NodeList As Xml.XmlNodeList
        Dim Alis, Satis, Kod As String
        Doc.LoadXml(WebServis.GetCurrency(Kullanici))
        USD_EUR_NodeList = Doc.SelectNodes("Kurlar/Kur[Kod='USD' or Kod='EUR']")

        For Each XMLNODE As Xml.XmlNode In USD_EUR_NodeList
            Kod = XMLNODE("Kod").InnerText
            Alis = XMLNODE("Alis").InnerText.PadLeft(5, " ")
            Satis = XMLNODE("Satis").InnerText.PadLeft(10, " ")

            ' Each entry has the form Kod***-***Alis***-***Satis%%%-%%%. An Alis of 32.5 becomes "
            ' 32.5" (5 wide) and Satis is padded to 10; longer values are not cut.
            geri_don = geri_don & Kod & "***-***" & Alis & "***-***" & Satis & "%%%-%%%"

        Next

        ''------- Altin --------------------
        Dim Alis_G, Satis_G, Kod_G As String
        Doc.LoadXml(WebServis.GetGold(Kullanici))
        GOLD_NodeList = Doc.SelectNodes("Kurlar/Kur[Kod='C' or Kod='B' or Kod='A']")
        For Each XMLNODE As Xml.XmlNode In GOLD_NodeList
            ' Gold entries are labelled with Aciklama, not with Kod.
            Kod_G = XMLNODE("Aciklama").InnerText

            Alis_G = XMLNODE("Alis").InnerText.PadLeft(5, " ")
            Satis_G = XMLNODE("Satis").InnerText.PadLeft(10, " ")
            geri_don = geri_don & Kod_G & "***-***" & Alis_G & "***-***" & Satis_G & "%%%-%%%"
        Next

        ' Err keeps the last error raised under Resume Next, so only one description is logged
        ' even if several statements failed.
        If Err.Number <> 0 Then
            Dim hata As New Errorr
            hata.WriteLog("dovizkurlari_kurver" & Err.Description, "")
        End If
        WebServis.Close()
        Return geri_don

    End Function

    Public Function hesap_kur_ver(ByVal DVZ As DOVIZ) As String
        On Error Resume Next
        Dim geri_don As String = ""
        Dim Kullanici As New kurlar.AuthHeader
        Kullanici.Username = "YOUR_SERVICE_USERNAME"
        Kullanici.Password = "YOUR_SERVICE_PASSWORD"

        Dim WebServis As New kurlar.DataServiceSoapClient
        Dim RetVal As String
        Dim root As Xml.XmlDocument

        Dim NodeList As Xml.XmlNodeList
        Dim Alis, Satis, Kod As String
        root = New Xml.XmlDocument()
        root.LoadXml(WebServis.GetCurrency(Kullanici))
        NodeList = root.SelectNodes("Kurlar/Kur[Kod='" & DVZ.ToString & "']")
        For Each XMLNODE As Xml.XmlNode In NodeList
            RetVal = XMLNODE("Alis").InnerText.Trim
            Exit For
        Next

        ' Errors are cleared here without logging. If the call fails or no Kur matches
        ' DVZ.ToString (for example Kod='USD'), RetVal stays Nothing.
        Err.Clear()
        WebServis.Close()
        Return RetVal

    End Function

End Class
