Imports System.Xml.Serialization

Namespace Global.com.sap.bi.et.common.BExDeSerHelpers

    ''' <summary>One text of the text pool: its cache key, the text and "X" where documentation exists.</summary>
    Public Class TextEntry
        Public Key As String
        Public Text As String
        Public DocuExist As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal iKey As String, ByVal iText As String, ByVal iDocuExist As Boolean)
            Key = iKey
            Text = iText
            DocuExist = If(iDocuExist, "X", "")
        End Sub
    End Class

    ''' <summary>
    ''' The texts as the back end sends them and the cache file holds them:
    ''' &lt;MEMBERS&gt;&lt;TextEntries&gt;&lt;TextEntry&gt;&lt;Key/&gt;&lt;Text/&gt;&lt;DocuExist/&gt;&lt;/TextEntry&gt;…&lt;/TextEntries&gt;&lt;/MEMBERS&gt;.
    ''' </summary>
    Public Structure MEMBERS
        Public TextEntries As TextEntry()
    End Structure

End Namespace

Namespace Global.com.sap.bi.et.common

    ''' <summary>Serializer of the text pool's MEMBERS (root element MEMBERS).</summary>
    Public Class BExTextPoolMembersSerializer
        Inherits XmlSerializer

        Public Sub New()
            MyBase.New(GetType(BExDeSerHelpers.MEMBERS), New XmlRootAttribute("MEMBERS"))
        End Sub
    End Class

End Namespace
