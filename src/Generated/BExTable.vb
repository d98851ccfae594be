Imports System.Reflection

''' <summary>
''' Base of the generated table types: a list of rows of one structure type, whose public
''' properties are the structure's fields.
''' </summary>
Public MustInherit Class BExTable
    Inherits CollectionBase

    ''' <summary>The structure type of the rows.</summary>
    Public MustOverride ReadOnly Property ItemType() As Type

    ''' <summary>Sorts the rows in place by a field; "A" ascending, anything else descending.</summary>
    Public Sub SortBy(ByVal iField As String, ByVal iDirection As String)
        Dim lProperty As PropertyInfo = ItemType.GetProperty(iField)
        Dim lRows As New List(Of Object)(InnerList.Cast(Of Object)())
        Dim lSorted As IEnumerable(Of Object) = If(iDirection = "A",
            lRows.OrderBy(Function(r) lProperty.GetValue(r, Nothing)),
            lRows.OrderByDescending(Function(r) lProperty.GetValue(r, Nothing)))
        Dim lResult As List(Of Object) = lSorted.ToList()
        InnerList.Clear()
        InnerList.AddRange(lResult)
    End Sub

    ''' <summary>A new DataSet holding this table.</summary>
    Public Function ToDataSet() As DataSet
        Return ToDataSet(New DataSet("Table"))
    End Function

    ''' <summary>Adds this table to the DataSet, named after the row type, one column per field.</summary>
    Public Function ToDataSet(ByVal iDataSet As DataSet) As DataSet
        Dim lTable As New DataTable(ItemType.Name)
        Dim lProperties() As PropertyInfo = ItemType.GetProperties()
        For Each lProperty As PropertyInfo In lProperties
            lTable.Columns.Add(lProperty.Name, lProperty.PropertyType)
        Next
        For Each lItem As Object In InnerList
            lTable.Rows.Add(lProperties.Select(Function(p) p.GetValue(lItem, Nothing)).ToArray())
        Next
        iDataSet.Tables.Add(lTable)
        Return iDataSet
    End Function

End Class

''' <summary>A table of rows of type T.</summary>
Public Class BExTable(Of T)
    Inherits BExTable

    Public Overrides ReadOnly Property ItemType() As Type
        Get
            Return GetType(T)
        End Get
    End Property

    Default Public Property Item(ByVal iIndex As Integer) As T
        Get
            Return DirectCast(InnerList(iIndex), T)
        End Get
        Set(ByVal value As T)
            InnerList(iIndex) = value
        End Set
    End Property

    Public Function Add(ByVal iItem As T) As Integer
        Return InnerList.Add(iItem)
    End Function

End Class
