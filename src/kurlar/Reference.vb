' Defines the SOAP client side of a remote data service: a credential object, request message
' types that carry it as a SOAP header, and a client class that sends them. Callers build an
' AuthHeader, set Username and Password, and pass it to GetCurrency, GetGold, GetMain or GetParity
' on a DataServiceSoapClient. Each of those wraps the header in the matching request, routes it
' through the interface method that forwards to the WCF channel, and returns the response's result
' string.
Option Strict On
Option Explicit On


Namespace kurlar
    
    ''' <summary>
    ''' Credential payload placed in the SOAP header of each request type below. The XmlType
    ''' namespace must match the service's namespace or the server will not recognize the header
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.33440"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://data.altinkaynak.com/")>  _
    Public Class AuthHeader
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private usernameField As String
        
        Private passwordField As String
        
        ''' <summary>
        ''' Holds any XML attributes on the header element that have no matching property, so they
        ''' are kept when the header is read and written again.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        ''' <summary>
        ''' Order 0 here and Order 1 on Password make Username serialize first; changing either
        ''' value changes the element order in the XML sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                ' The value is stored before the event is raised, so handlers that read Username
                ' see the new value. There is no equality check, so assigning the same value still
                ' raises the event.
                Me.usernameField = value
                Me.RaisePropertyChanged("Username")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
                Me.RaisePropertyChanged("Password")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
                Me.RaisePropertyChanged("AnyAttr")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' With no subscribers RaiseEvent does nothing, so setting properties needs no handler
        ''' attached; the sender passed to handlers is this instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped puts a GetCurrency element in the service namespace into the body, and that
    ''' element name selects the operation. The only member is a header, so the wrapper has no
    ''' children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCurrency", WrapperNamespace:="http://data.altinkaynak.com/", IsWrapped:=true)>  _
    Public Class GetCurrencyRequest
        
        ''' <summary>
        ''' MessageHeader sends this object in the SOAP header rather than in the body.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://data.altinkaynak.com/")>  _
        Public AuthHeader As AuthHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AuthHeader As AuthHeader)
            MyBase.New
            Me.AuthHeader = AuthHeader
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as GetCurrencyRequest; only the wrapper name GetGold differs, and it picks the
    ''' operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetGold", WrapperNamespace:="http://data.altinkaynak.com/", IsWrapped:=true)>  _
    Public Class GetGoldRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://data.altinkaynak.com/")>  _
        Public AuthHeader As AuthHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AuthHeader As AuthHeader)
            MyBase.New
            Me.AuthHeader = AuthHeader
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as GetCurrencyRequest, with GetParity as the wrapper name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetParity", WrapperNamespace:="http://data.altinkaynak.com/", IsWrapped:=true)>  _
    Public Class GetParityRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://data.altinkaynak.com/")>  _
        Public AuthHeader As AuthHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AuthHeader As AuthHeader)
            MyBase.New
            Me.AuthHeader = AuthHeader
        End Sub
    End Class
    
    ''' <summary>
    ''' The proxy exposes each operation twice: an interface-typed member that takes and returns
    ''' message objects, and a public overload that takes just the AuthHeader and returns the result
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DataServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of IXVERA.kurlar.DataServiceSoap)
        Implements IXVERA.kurlar.DataServiceSoap
        
        ''' <summary>
        ''' Takes the endpoint for this contract from application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration but sends to the given address instead of the configured
        ''' one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with no configuration file needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Implements the interface member under a different name so the plain name GetCurrency
        ''' stays free for the AuthHeader overload. It hands the request to the channel that
        ''' ClientBase manages.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function kurlar_DataServiceSoap_GetCurrency(ByVal request As IXVERA.kurlar.GetCurrencyRequest) As IXVERA.kurlar.GetCurrencyResponse Implements IXVERA.kurlar.DataServiceSoap.GetCurrency
            Return MyBase.Channel.GetCurrency(request)
        End Function
        
        Public Function GetCurrency(ByVal AuthHeader As AuthHeader) As String
            Dim inValue As IXVERA.kurlar.GetCurrencyRequest = New IXVERA.kurlar.GetCurrencyRequest()
            inValue.AuthHeader = AuthHeader
            ' The cast is required because the class's own GetCurrency takes an AuthHeader;
            ' calling through the interface reaches kurlar_DataServiceSoap_GetCurrency and so
            ' reaches the channel.
            Dim retVal As IXVERA.kurlar.GetCurrencyResponse = CType(Me, IXVERA.kurlar.DataServiceSoap).GetCurrency(inValue)
            ' The result string is returned unchanged. A communication error or fault is raised as
            ' an exception by the channel call above, before this line runs.
            Return retVal.GetCurrencyResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function kurlar_DataServiceSoap_GetGold(ByVal request As IXVERA.kurlar.GetGoldRequest) As IXVERA.kurlar.GetGoldResponse Implements IXVERA.kurlar.DataServiceSoap.GetGold
            Return MyBase.Channel.GetGold(request)
        End Function
        
        ''' <summary>
        ''' Follows the same path as GetCurrency: wrap the header, call through the interface,
        ''' return GetGoldResult.
        ''' </summary>
        Public Function GetGold(ByVal AuthHeader As AuthHeader) As String
            Dim inValue As IXVERA.kurlar.GetGoldRequest = New IXVERA.kurlar.GetGoldRequest()
            inValue.AuthHeader = AuthHeader
            Dim retVal As IXVERA.kurlar.GetGoldResponse = CType(Me, IXVERA.kurlar.DataServiceSoap).GetGold(inValue)
            Return retVal.GetGoldResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function kurlar_DataServiceSoap_GetMain(ByVal request As IXVERA.kurlar.GetMainRequest) As IXVERA.kurlar.GetMainResponse Implements IXVERA.kurlar.DataServiceSoap.GetMain
            Return MyBase.Channel.GetMain(request)
        End Function
        
        ''' <summary>
        ''' Follows the same path as GetCurrency, using the GetMain request and response types.
        ''' </summary>
        Public Function GetMain(ByVal AuthHeader As AuthHeader) As String
            Dim inValue As IXVERA.kurlar.GetMainRequest = New IXVERA.kurlar.GetMainRequest()
            inValue.AuthHeader = AuthHeader
            Dim retVal As IXVERA.kurlar.GetMainResponse = CType(Me, IXVERA.kurlar.DataServiceSoap).GetMain(inValue)
            Return retVal.GetMainResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function kurlar_DataServiceSoap_GetParity(ByVal request As IXVERA.kurlar.GetParityRequest) As IXVERA.kurlar.GetParityResponse Implements IXVERA.kurlar.DataServiceSoap.GetParity
            Return MyBase.Channel.GetParity(request)
        End Function
        
        ''' <summary>
        ''' Follows the same path as GetCurrency and returns GetParityResult.
        ''' </summary>
        Public Function GetParity(ByVal AuthHeader As AuthHeader) As String
            Dim inValue As IXVERA.kurlar.GetParityRequest = New IXVERA.kurlar.GetParityRequest()
            inValue.AuthHeader = AuthHeader
            Dim retVal As IXVERA.kurlar.GetParityResponse = CType(Me, IXVERA.kurlar.DataServiceSoap).GetParity(inValue)
            Return retVal.GetParityResult
        End Function
    End Class
End Namespace
