''' <summary>
''' Tag names used in the definition XML. Field names differ from the tag text: Value is "obj", Name
''' is "item", Source is "type" and Category is "spy". The get_ and set_ names in SpyObject follow
''' the tag text.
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
    ''' This is an instance method, so it needs an XMLSchema object even though the tags are Shared.
    ''' closingTag(XMLSchema.Name) returns "&lt;/item&gt;".
    ''' </summary>
    Public Function closingTag(ByVal tagName As String) As String
        Return "</" + tagName + ">"
    End Function
End Class

Public Class SpyObject

    Private ID As String
    Private myValue As String
    Private myName As String
    Private myThreat As String
    Private mySource As String
    Private myCategory As String
    Private desc As String
    Private catdesc As String
    Private threatdesc As String

    Public Function get_id() As String
        Return ID
    End Function

    Public Sub set_id(ByVal x As String)
        ID = x
    End Sub

    Public Function get_value() As String
        Return myValue
    End Function

    Public Sub set_value(ByVal x As String)
        myValue = x
    End Sub

    Public Function get_item() As String
        Return myName
    End Function

    Public Sub set_item(ByVal x As String)
        myName = x
    End Sub

    Public Function get_type() As String
        Return mySource
    End Function

    Public Sub set_type(ByVal x As String)
        mySource = x
    End Sub

    Public Function get_spy() As String
        Return myCategory
    End Function

    Public Sub set_spy(ByVal x As String)
        myCategory = x
    End Sub

    Public Function get_threat() As String
        Return myThreat
    End Function

    Public Sub set_threat(ByVal x As String)
        myThreat = x
    End Sub

    Public Function get_desc() As String
        Return desc
    End Function

    Public Sub set_desc(ByVal x As String)
        desc = x
    End Sub

    Public Function get_catdesc() As String
        Return catdesc
    End Function

    Public Sub set_catdesc(ByVal x As String)
        catdesc = x
    End Sub

    Public Function get_threatdesc() As String
        Return threatdesc
    End Function

    Public Sub set_threatdesc(ByVal x As String)
        threatdesc = x
    End Sub

    ''' <summary>
    ''' Copies all nine fields. A field added to the class must also be set here, or copies will
    ''' lose it. Strings are immutable, so the copy shares nothing that can change.
    ''' </summary>
    Public Function duplicate() As SpyObject
        Dim x As New SpyObject()
        x.set_threatdesc(threatdesc)
        x.set_catdesc(catdesc)
        x.set_desc(desc)
        x.set_id(ID)
        x.set_item(myName)
        x.set_spy(myCategory)
        x.set_threat(myThreat)
        x.set_type(mySource)
        x.set_value(myValue)
        Return x
    End Function

End Class

Friend Class EmptyStub

End Class
