Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.zentetro.xml

    ''' <summary>
    ''' Proxy for the gateway's SOAP service. The address comes from the appSettings entry
    ''' "BelnoRia.com.zentetro.xml.ISOAPServerservice" in the program's App.config.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ISOAPServerbinding", [Namespace]:="http://xml.zentetro.com")>  _
    Public Class ISOAPServerservice
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ' Read once, when the class is first used: under Mono, building a proxy can hand the
        ' configuration system to the web runtime (it does in the test host), and appSettings then
        ' reads empty.
        Private Shared ReadOnly serviceUrl As String = System.Configuration.ConfigurationManager.AppSettings("BelnoRia.com.zentetro.xml.ISOAPServerservice")

        ''' <summary>
        ''' Every proxy built in the process gets the same address, captured once when the type was
        ''' first touched, so editing App.config afterwards does not reach instances created later.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' If the appSettings entry is absent, serviceUrl holds Nothing and that is what is
            ' assigned to Url, because the constructor applies no default.
            Me.Url = serviceUrl
        End Sub

        ''' <summary>
        ''' The first argument becomes the SOAPAction header. Wrapped style makes the request body
        ''' an element named after the operation, with one child per parameter named after that
        ''' parameter, so renaming a parameter changes the XML the service receives.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/SendTextSMS", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function SendTextSMS(ByVal serialNumber As String, ByVal smsKey As String, ByVal recipient As String, ByVal textMsg As String, ByVal replyEmail As String, ByVal originator As String, ByVal msgType As Integer, ByRef msgID As String) As Integer
            ' Invoke finds this method's metadata by the name given, which must equal the method's
            ' own name. It serializes the array by position against the parameter list, so the
            ' order here must match the signature. msgID is sent in the request as well, although
            ' its job is to carry the answer back.
            Dim results() As Object = Me.Invoke("SendTextSMS", New Object() {serialNumber, smsKey, recipient, textMsg, replyEmail, originator, msgType, msgID})
            ' Invoke returns the return value first, then each ByRef parameter in declaration
            ' order. With msgID as the only ByRef parameter, it sits at index 1.
            msgID = CType(results(1),String)
            ' Under Option Strict Off this is a late conversion of the boxed result; a Nothing
            ' here would become 0 rather than raise an error.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Eleven values travel in signature order. content is a Byte array, which the XML
        ''' serializer writes as base64 text.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/SendSMS2", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS2(ByVal serialNumber As String, ByVal smsKey As String, ByVal recipient As String, ByVal content As Byte(), ByVal extraParam As String, ByVal originator As String, ByVal replyEmail As String, ByVal schedule As String, ByVal msgType As Integer, ByVal reserved As Integer, ByRef msgID As String) As Integer
            ' schedule and reserved are passed through exactly as given; this proxy adds no
            ' defaults or checks to any argument.
            Dim results() As Object = Me.Invoke("SendSMS2", New Object() {serialNumber, smsKey, recipient, content, extraParam, originator, replyEmail, schedule, msgType, reserved, msgID})
            ' msgID is again the only ByRef parameter, so the same index 1 applies despite the
            ' longer parameter list.
            msgID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' VB names are case-insensitive, so inside this method url means the parameter and hides
        ''' the proxy's Url property; Invoke still uses the address set in the constructor.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/SendWAPSI", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function SendWAPSI(ByVal serialNumber As String, ByVal smsKey As String, ByVal recipient As String, ByVal url As String, ByVal content As String, ByVal replyEmail As String, ByRef msgID As String) As Integer
            ' The url parameter is sent as an ordinary string element in the request. The endpoint
            ' address used for the call does not change.
            Dim results() As Object = Me.Invoke("SendWAPSI", New Object() {serialNumber, smsKey, recipient, url, content, replyEmail, msgID})
            msgID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' binaryContent is serialized as base64, just like content in SendSMS2.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/SendBinarySMS", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function SendBinarySMS(ByVal serialNumber As String, ByVal smsKey As String, ByVal recipient As String, ByVal binaryContent As Byte(), ByVal extraParam As String, ByVal replyEmail As String, ByVal msgType As Integer, ByRef msgID As String) As Integer
            ' The array has eight entries, one per parameter, in the order they are declared.
            Dim results() As Object = Me.Invoke("SendBinarySMS", New Object() {serialNumber, smsKey, recipient, binaryContent, extraParam, replyEmail, msgType, msgID})
            msgID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Only serialNumber and smsKey are sent in a useful form, and the answer comes back
        ''' through transId.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/CreateMMS", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function CreateMMS(ByVal serialNumber As String, ByVal smsKey As String, ByRef transId As String) As Integer
            ' The current value of transId goes out in the request, but callers should read it
            ' only after the call returns.
            Dim results() As Object = Me.Invoke("CreateMMS", New Object() {serialNumber, smsKey, transId})
            ' transId is the only ByRef parameter, so it sits at index 1. Among these methods,
            ' CreateMMS alone yields a transId, while AddMMSContent and SendMMS take one as input.
            transId = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        <SoapDocumentMethodAttribute("http://xml.zentetro.com/AddMMSContent", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function AddMMSContent(ByVal serialNumber As String, ByVal smsKey As String, ByVal transId As String, ByVal content As Byte(), ByVal contentType As String, ByVal contentName As String) As Integer
            ' AddMMSContent has no ByRef parameters, so only the return value comes back.
            Dim results() As Object = Me.Invoke("AddMMSContent", New Object() {serialNumber, smsKey, transId, content, contentType, contentName})
            ' Index 0 is the only entry the result array holds for this call.
            Return CType(results(0),Integer)
        End Function

        <SoapDocumentMethodAttribute("http://xml.zentetro.com/SendMMS", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function SendMMS(ByVal serialNumber As String, ByVal smsKey As String, ByVal transId As String, ByVal recipient As String, ByVal subject As String, ByVal replyEmail As String, ByRef msgID As String) As Integer
            ' transId goes in by value and msgID comes back, so this call produces a message id
            ' from a transaction id.
            Dim results() As Object = Me.Invoke("SendMMS", New Object() {serialNumber, smsKey, transId, recipient, subject, replyEmail, msgID})
            msgID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Four ByRef parameters are all filled from the response, and the return value is the only
        ''' integer result.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/GetIncomingMessage", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetIncomingMessage(ByVal serialNumber As String, ByVal smsKey As String, ByVal replyEmail As String, ByRef sender As String, ByRef content As String, ByRef timestamp As String, ByRef repliesLeft As String) As Integer
            ' The output parameters are also sent in the request with their current values, as
            ' Invoke serializes every parameter.
            Dim results() As Object = Me.Invoke("GetIncomingMessage", New Object() {serialNumber, smsKey, replyEmail, sender, content, timestamp, repliesLeft})
            ' Results 1 to 4 follow the declaration order sender, content, timestamp, repliesLeft.
            ' Inserting a new ByRef parameter between them would shift every index below.
            sender = CType(results(1),String)
            content = CType(results(2),String)
            timestamp = CType(results(3),String)
            ' repliesLeft arrives as text, so a caller that needs a count must parse it.
            repliesLeft = CType(results(4),String)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Unlike the send methods, msgID is taken by value here, so nothing is written back to the
        ''' caller.
        ''' </summary>
        <SoapDocumentMethodAttribute("http://xml.zentetro.com/DeleteSchedule", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSchedule(ByVal serialNumber As String, ByVal smsKey As String, ByVal msgID As String) As Integer
            Dim results() As Object = Me.Invoke("DeleteSchedule", New Object() {serialNumber, smsKey, msgID})
            ' Only the integer result is returned.
            Return CType(results(0),Integer)
        End Function

        <SoapDocumentMethodAttribute("http://xml.zentetro.com/GetMessageStatus", RequestNamespace:="http://xml.zentetro.com", ResponseNamespace:="http://xml.zentetro.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal serialNumber As String, ByVal smsKey As String, ByVal msgID As String, ByRef status As String) As Integer
            ' status is sent in the request too and is then overwritten from the response.
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {serialNumber, smsKey, msgID, status})
            ' status is the only ByRef parameter, so it sits at index 1 and stays a string.
            status = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
    End Class

    ''' <summary>
    ''' Shape of an account detail block exchanged with the service. The XML serializer matches
    ''' public property names to element names in this namespace, so renaming a property or changing
    ''' its case breaks matching with the service's XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "1.0.3705.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xml.zentetro.com")>  _
    Public Class AccDetail

        ''' <summary>
        ''' Private fields are never serialized, because the XML serializer reads and writes only
        ''' the public properties, so these names can change freely.
        ''' </summary>
        Private valuesField() As AccountVariables

        Private nameField As String

        ''' <summary>
        ''' May be Nothing when the response carries no entries, so check before looping.
        ''' </summary>
        Public Property Values() As AccountVariables()
            Get
                Return Me.valuesField
            End Get
            Set(ByVal Value As AccountVariables())
                ' VB names are case-insensitive, so value here is the setter's parameter Value.
                Me.valuesField = value
            End Set
        End Property

        ''' <summary>
        ''' The lowercase property name is the element name matched in the XML.
        ''' </summary>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal Value As String)
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Name/value pair inside an AccDetail. Deserialization needs the implicit parameterless
    ''' constructor, so adding only constructors with parameters would break it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "1.0.3705.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xml.zentetro.com")>  _
    Public Class AccountVariables

        Private nameField As String

        Private valueField As String

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal Value As String)
                Me.nameField = value
            End Set
        End Property

        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set(ByVal Value As String)
                ' The property is also called value, but inside its own setter the name refers to
                ' the parameter. This line stores the incoming value and does not read the
                ' property.
                Me.valueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Top-level account answer: one detail block plus a flat list of typed name/value entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "1.0.3705.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xml.zentetro.com")>  _
    Public Class AccountInfo

        ''' <summary>
        ''' Detail holds one AccDetail, whose entries are AccountVariables, while Variables holds
        ''' AccDetail2 entries, so the two lists have different shapes.
        ''' </summary>
        Private accDetailField As AccDetail

        Private variablesField() As AccDetail2

        ''' <summary>
        ''' The element name comes from the property name Detail, not from the field name
        ''' accDetailField.
        ''' </summary>
        Public Property Detail() As AccDetail
            Get
                Return Me.accDetailField
            End Get
            Set(ByVal Value As AccDetail)
                Me.accDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' May be Nothing when no entries are returned.
        ''' </summary>
        Public Property Variables() As AccDetail2()
            Get
                Return Me.variablesField
            End Get
            Set(ByVal Value As AccDetail2())
                Me.variablesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Unlike AccountVariables, each entry carries a type string. The value stays a plain string
    ''' whatever the type says.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "1.0.3705.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xml.zentetro.com")>  _
    Public Class AccDetail2

        Private nameField As String

        ''' <summary>
        ''' The type text is stored as received. Nothing in these classes converts value according
        ''' to it.
        ''' </summary>
        Private typeField As String

        Private valueField As String
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set(ByVal Value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Like name and value, this lowercase property name is matched exactly against the XML
        ''' element.
        ''' </summary>
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set(ByVal Value As String)
                Me.typeField = value
            End Set
        End Property

        ''' <summary>
        ''' Values of every type are read and written here as raw strings, so any conversion is left
        ''' to the caller.
        ''' </summary>
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set(ByVal Value As String)
                Me.valueField = value
            End Set
        End Property
    End Class
End Namespace
