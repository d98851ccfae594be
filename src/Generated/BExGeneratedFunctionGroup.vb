Imports System.Reflection
Imports SAP.Middleware.Connector

''' <summary>
''' Base of the generated function-group proxies: the destination, the moving of typed
''' structures and tables to and from the connector by property name, and the process-wide
''' flags that tell whether a function's metadata is being looked up or a function runs.
''' </summary>
Public MustInherit Class BExGeneratedFunctionGroup

    Private Shared mMetaDataCall As Boolean
    Private Shared mFunctionCall As Boolean

    Public Property NCoDestination As RfcDestination

    ''' <summary>True while a function's metadata is looked up.</summary>
    Public ReadOnly Property MetaDataCall() As Boolean
        Get
            Return mMetaDataCall
        End Get
    End Property

    ''' <summary>True while a function runs.</summary>
    Public ReadOnly Property FunctionCall() As Boolean
        Get
            Return mFunctionCall
        End Get
    End Property

    Protected Function CreateFunction(ByVal iName As String) As RfcFunction
        mMetaDataCall = True
        Try
            Return NCoDestination.CreateFunction(iName)
        Finally
            mMetaDataCall = False
        End Try
    End Function

    Protected Sub Invoke(ByVal iFunction As RfcFunction)
        mFunctionCall = True
        Try
            iFunction.Invoke(NCoDestination)
        Finally
            mFunctionCall = False
        End Try
    End Sub

    ''' <summary>Sets a scalar import; Nothing is sent blank.</summary>
    Protected Shared Sub SetValue(ByVal iContainer As RfcStructure, ByVal iName As String, ByVal iValue As Object)
        iContainer.SetValue(iName, If(iValue, ""))
    End Sub

    Protected Shared Sub SetStructure(ByVal iContainer As RfcStructure, ByVal iName As String, ByVal iStructure As Object)
        If iStructure Is Nothing Then Return
        CopyTo(iStructure, iContainer.GetStructure(iName))
    End Sub

    Protected Shared Function GetStructure(Of T As New)(ByVal iContainer As RfcStructure, ByVal iName As String) As T
        Dim lStructure As New T
        CopyFrom(iContainer.GetStructure(iName), lStructure)
        Return lStructure
    End Function

    ''' <summary>Copies the rows in; a table passed as Nothing is sent empty.</summary>
    Protected Shared Sub SetTable(ByVal iContainer As RfcStructure, ByVal iName As String, ByVal iTable As BExTable)
        Dim lTable As RfcTable = iContainer.GetTable(iName)
        lTable.Clear()
        If iTable Is Nothing Then Return
        For Each lRow As Object In iTable
            CopyTo(lRow, lTable.Append())
        Next
    End Sub

    ''' <summary>Replaces the rows with the ones the function returned.</summary>
    Protected Shared Sub GetTable(Of T As {BExTable, New})(ByVal iContainer As RfcStructure, ByVal iName As String, ByRef cTable As T)
        If cTable Is Nothing Then cTable = New T
        cTable.Clear()
        For Each lRow As RfcStructure In iContainer.GetTable(iName)
            Dim lItem As Object = Activator.CreateInstance(cTable.ItemType)
            CopyFrom(lRow, lItem)
            DirectCast(cTable, IList).Add(lItem)
        Next
    End Sub

    Private Shared Sub CopyTo(ByVal iObject As Object, ByVal iStructure As RfcStructure)
        For Each lProperty As PropertyInfo In iObject.GetType().GetProperties()
            iStructure.SetValue(lProperty.Name, If(lProperty.GetValue(iObject, Nothing), ""))
        Next
    End Sub

    Private Shared Sub CopyFrom(ByVal iStructure As RfcStructure, ByVal iObject As Object)
        For Each lProperty As PropertyInfo In iObject.GetType().GetProperties()
            Dim lValue As Object
            If lProperty.PropertyType Is GetType(Byte()) Then
                lValue = iStructure.GetByteArray(lProperty.Name)
            ElseIf lProperty.PropertyType Is GetType(Integer) Then
                lValue = iStructure.GetInt(lProperty.Name)
            ElseIf lProperty.PropertyType Is GetType(String) Then
                lValue = iStructure.GetString(lProperty.Name)
            Else
                lValue = Convert.ChangeType(iStructure.GetString(lProperty.Name), lProperty.PropertyType, Globalization.CultureInfo.InvariantCulture)
            End If
            lProperty.SetValue(iObject, lValue, Nothing)
        Next
    End Sub

End Class
