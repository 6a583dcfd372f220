''' <summary>
''' Tag names used in the definition XML. Field names differ from the tag text: Value is "obj", Name
''' is "item", Source is "type" and Category is "spy". The property names in SpyObject follow the
''' tag text.
''' </summary>
Public Class XMLSchema
    'XML Schema
    Public Shared ReadOnly SpyObject As String = "SpyObject"
    Public Shared ReadOnly Id As String = "id"
    Public Shared ReadOnly Value As String = "obj"
    Public Shared ReadOnly Name As String = "item"
    Public Shared ReadOnly Source As String = "type"
    Public Shared ReadOnly Category As String = "spy"
    Public Shared ReadOnly Threat As String = "threat"
    Public Shared ReadOnly Description As String = "description"
    Public Shared ReadOnly CategoryDescription As String = "catdesc"
    Public Shared ReadOnly ThreatDescription As String = "threatdesc"
    Public Shared ReadOnly Version As String = "version"
    Public Shared ReadOnly IgnoreObject As String = "Ignore"

    ''' <summary>
    ''' Unlike the fields above, this is an instance method, so a caller needs an XMLSchema object
    ''' to use it. It only wraps the name, so closingTag(XMLSchema.Threat) gives "&lt;/threat&gt;".
    ''' It neither checks nor escapes the name, and a Nothing name gives "&lt;/&gt;".
    ''' </summary>
    Public Function closingTag(ByVal tagName As String) As String
        Return "</" + tagName + ">"
    End Function
End Class

''' <summary>
''' Holds one definition entry as nine plain strings. No property checks its value, so any of them
''' may be Nothing or empty, and callers must handle that themselves.
''' </summary>
Public Class SpyObject

    Private myId As String
    Private myValue As String
    Private myName As String
    Private myThreat As String
    Private mySource As String
    Private myCategory As String
    Private myDesc As String
    Private myCatDesc As String
    Private myThreatDesc As String

    Public Property id() As String
        Get
            Return myId
        End Get
        Set(ByVal x As String)
            myId = x
        End Set
    End Property

    Public Property value() As String
        Get
            Return myValue
        End Get
        Set(ByVal x As String)
            myValue = x
        End Set
    End Property

    Public Property item() As String
        Get
            Return myName
        End Get
        Set(ByVal x As String)
            myName = x
        End Set
    End Property

    ''' <summary>
    ''' The name is bracketed because Type is a reserved word in Visual Basic. The value it returns
    ''' is stored in mySource.
    ''' </summary>
    Public Property [type]() As String
        Get
            Return mySource
        End Get
        Set(ByVal x As String)
            mySource = x
        End Set
    End Property

    Public Property spy() As String
        Get
            Return myCategory
        End Get
        Set(ByVal x As String)
            myCategory = x
        End Set
    End Property

    Public Property threat() As String
        Get
            Return myThreat
        End Get
        Set(ByVal x As String)
            myThreat = x
        End Set
    End Property

    Public Property desc() As String
        Get
            Return myDesc
        End Get
        Set(ByVal x As String)
            myDesc = x
        End Set
    End Property

    Public Property catdesc() As String
        Get
            Return myCatDesc
        End Get
        Set(ByVal x As String)
            myCatDesc = x
        End Set
    End Property

    Public Property threatdesc() As String
        Get
            Return myThreatDesc
        End Get
        Set(ByVal x As String)
            myThreatDesc = x
        End Set
    End Property

    ''' <summary>
    ''' Copies every one of the nine fields into a new object. Strings are immutable, so setting a
    ''' property on the copy never changes the original, and setting one on the original never
    ''' changes the copy. Any field added to the class must also be copied here, or duplicates will
    ''' silently lose it.
    ''' </summary>
    Public Function duplicate() As SpyObject
        Dim x As New SpyObject()
        x.threatdesc = myThreatDesc
        x.catdesc = myCatDesc
        x.desc = myDesc
        x.id = myId
        x.item = myName
        x.spy = myCategory
        x.threat = myThreat
        x.type = mySource
        x.value = myValue
        Return x
    End Function

End Class

Friend Class EmptyStub

End Class
