' Stand-in for the RFC connector (SAP.Middleware.Connector): the containers that hold a
' function's parameters, a structure's fields and a table's rows by name. What was never set
' reads as blank ("", 0, no bytes, an empty structure or table). Byte fields travel as base64
' where they arrive as text.
Namespace SAP.Middleware.Connector

    Public Class RfcStructure

        Private ReadOnly mValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Names() As ICollection(Of String)
            Get
                Return mValues.Keys
            End Get
        End Property

        Public Function GetValue(ByVal iName As String) As Object
            Dim lValue As Object = Nothing
            mValues.TryGetValue(iName, lValue)
            Return lValue
        End Function

        Public Sub SetValue(ByVal iName As String, ByVal iValue As Object)
            mValues(iName) = iValue
        End Sub

        Public Function GetString(ByVal iName As String) As String
            Dim lValue As Object = GetValue(iName)
            If lValue Is Nothing Then Return ""
            If TypeOf lValue Is Byte() Then Return Convert.ToBase64String(DirectCast(lValue, Byte()))
            If TypeOf lValue Is RfcStructure OrElse TypeOf lValue Is RfcTable Then Return ""
            Return lValue.ToString()
        End Function

        Public Function GetInt(ByVal iName As String) As Integer
            Dim lValue As String = GetString(iName).Trim()
            If lValue = "" Then Return 0
            Return Integer.Parse(lValue, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetByteArray(ByVal iName As String) As Byte()
            Dim lValue As Object = GetValue(iName)
            If TypeOf lValue Is Byte() Then Return DirectCast(lValue, Byte())
            Return Convert.FromBase64String(GetString(iName).Trim())
        End Function

        Public Function GetStructure(ByVal iName As String) As RfcStructure
            Dim lValue As RfcStructure = TryCast(GetValue(iName), RfcStructure)
            If lValue Is Nothing Then
                lValue = New RfcStructure
                SetValue(iName, lValue)
            End If
            Return lValue
        End Function

        Public Function GetTable(ByVal iName As String) As RfcTable
            Dim lValue As RfcTable = TryCast(GetValue(iName), RfcTable)
            If lValue Is Nothing Then
                lValue = New RfcTable
                SetValue(iName, lValue)
            End If
            Return lValue
        End Function

    End Class

    Public Class RfcTable
        Inherits List(Of RfcStructure)

        ''' <summary>Adds a blank row and returns it.</summary>
        Public Function Append() As RfcStructure
            Dim lRow As New RfcStructure
            Add(lRow)
            Return lRow
        End Function

    End Class

    ''' <summary>A function module's parameters, created on a destination and invoked there.</summary>
    Public Class RfcFunction
        Inherits RfcStructure

        Private ReadOnly mName As String

        Friend Sub New(ByVal iName As String)
            mName = iName
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        Public Sub Invoke(ByVal iDestination As RfcDestination)
            iDestination.Invoke(Me)
        End Sub

    End Class

End Namespace
