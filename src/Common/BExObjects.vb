Namespace Global.com.sap.bi.et.common.BExObjects

    ''' <summary>The object types whose URLs the back end constructs.</summary>
    Public Enum BExObjectType
        Query
        Workbook
        WebTemplate
        WebItem
        EnterpriseReport
        Theme
    End Enum

    Public NotInheritable Class BExObjectConversions

        Private Sub New()
        End Sub

        ''' <summary>The back end's object type (TLOGO) of the object type; "" for an unknown one.</summary>
        Public Shared Function ObjType2ObjTypeString(ByVal iObjType As BExObjectType) As String
            Select Case iObjType
                Case BExObjectType.Query
                    Return "ELEM"
                Case BExObjectType.Workbook
                    Return "XLWB"
                Case BExObjectType.WebTemplate
                    Return "BTMP"
                Case BExObjectType.WebItem
                    Return "BITM"
                Case BExObjectType.EnterpriseReport
                    Return "ERPT"
                Case BExObjectType.Theme
                    Return "THEM"
            End Select
            Return ""
        End Function

    End Class

End Namespace
