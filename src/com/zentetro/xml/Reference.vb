Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.zentetro.xml

    ''' <summary>
    ''' Shape of an account detail block exchanged with the service. The XML serializer matches
    ''' public property names to element names in this namespace, so renaming a property or changing
    ''' its case breaks matching with the service's XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "1.0.3705.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://xml.zentetro.com")>  _
    Public Class AccDetail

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
                Me.valuesField = value
            End Set
        End Property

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

        Private accDetailField As AccDetail

        Private variablesField() As AccDetail2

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

        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set(ByVal Value As String)
                Me.typeField = value
            End Set
        End Property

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
