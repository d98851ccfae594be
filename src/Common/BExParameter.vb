Imports System.Collections.Generic
Imports System.Xml.Linq

Namespace Global.com.sap.bi.et.common

    ''' <summary>
    ''' The command text of the back end's command interface (RSR_NET_INTERFACE): plain XML with one
    ''' element per key, in the order added, e.g.
    ''' &lt;PARAMETERS&gt;&lt;APPLICATION&gt;SERVICES&lt;/APPLICATION&gt;&lt;CMD&gt;GET_TEXTS&lt;/CMD&gt;&lt;/PARAMETERS&gt;.
    ''' </summary>
    Public Class BExParameter

        Private ReadOnly mKeys As New List(Of String)
        Private ReadOnly mValues As New Dictionary(Of String, String)

        Public Sub New()
        End Sub

        ''' <summary>Adds a key; adding a key again replaces its value. Nothing is sent empty.</summary>
        Public Sub Add(ByVal iKey As String, ByVal iValue As String)
            If Not mValues.ContainsKey(iKey) Then mKeys.Add(iKey)
            mValues(iKey) = If(iValue, "")
        End Sub

        Public Overrides Function ToString() As String
            Dim lRoot As New XElement("PARAMETERS")
            For Each lKey As String In mKeys
                lRoot.Add(New XElement(lKey, mValues(lKey)))
            Next
            Return lRoot.ToString(SaveOptions.DisableFormatting)
        End Function

    End Class

End Namespace
