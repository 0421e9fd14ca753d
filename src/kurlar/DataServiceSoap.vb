' Declares the WCF service contract for four SOAP operations, each sending one request message
' object and receiving one response message object, both serialized with XmlSerializer.
Namespace kurlar
    
    ''' <summary>
    ''' ConfigurationName is the contract name that endpoint configuration must refer to, and
    ''' Namespace must match the service's XML namespace for messages to map.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(Namespace:="http://data.altinkaynak.com/", ConfigurationName:="kurlar.DataServiceSoap"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface DataServiceSoap
        
        ''' <summary>
        ''' An asterisk ReplyAction accepts a reply with any action header, and SupportFaults makes
        ''' the XmlSerializer also handle fault details.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://data.altinkaynak.com/GetCurrency", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetCurrency(ByVal request As GetCurrencyRequest) As GetCurrencyResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://data.altinkaynak.com/GetGold", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetGold(ByVal request As GetGoldRequest) As GetGoldResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://data.altinkaynak.com/GetMain", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMain(ByVal request As GetMainRequest) As GetMainResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://data.altinkaynak.com/GetParity", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetParity(ByVal request As GetParityRequest) As GetParityResponse
        
    End Interface
    
End Namespace
