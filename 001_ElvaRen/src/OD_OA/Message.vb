' Holds one serializable record with an identifier, two optional timestamps, a pointer string and
' a listener string, which XmlSerializer reads and writes as an element of the declared XML type
' namespace. Each Date is paired with a Boolean flag that the serializer uses to decide whether
' that element appears at all, so callers must set the value and its flag together.
Imports System.Xml.Serialization

Namespace OD_OA

    ''' <summary>
    ''' These attributes put the class in the declared XML type namespace, allow runtime
    ''' serialization, make the debugger step over its accessors and open the file in code view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class message
        Inherits mspObject

        Private recordIDField As String

        Private eventTimeField As Date

        ''' <summary>
        ''' XmlSerializer treats this flag as the presence marker for eventTime: while it is False
        ''' the element is left out on write, and it becomes True when the element is found on read.
        ''' </summary>
        Private eventTimeFieldSpecified As Boolean

        Private wavPointerField As String

        Private listenedOnField As Date

        Private listenedOnFieldSpecified As Boolean

        Private listenedByField As String
        '''<remarks/>
        Public Property recordID() As String
            Get
                Return Me.recordIDField
            End Get
            Set(ByVal value As String)
                Me.recordIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property eventTime() As Date
            Get
                Return Me.eventTimeField
            End Get
            Set(ByVal value As Date)
                Me.eventTimeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property eventTimeSpecified() As Boolean
            Get
                Return Me.eventTimeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.eventTimeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property wavPointer() As String
            Get
                Return Me.wavPointerField
            End Get
            Set(ByVal value As String)
                Me.wavPointerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property listenedOn() As Date
            Get
                Return Me.listenedOnField
            End Get
            Set(ByVal value As Date)
                ' Setting listenedOn alone does not put it in the output; listenedOnSpecified must
                ' also be True, otherwise an assigned time is dropped from the XML without any
                ' error.
                Me.listenedOnField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property listenedOnSpecified() As Boolean
            Get
                Return Me.listenedOnFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.listenedOnFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property listenedBy() As String
            Get
                Return Me.listenedByField
            End Get
            Set(ByVal value As String)
                Me.listenedByField = value
            End Set
        End Property
    End Class

End Namespace
