' Fetches a query view definition over RFC and turns it into an XmlDocument, forwarding to one
' shared BExGeneratedRSBOLAP_BICS_CONSUMER proxy whose destination the SAPConnection setter copies
' from the connection. BICS_CONS_GET_VIEW_DEFINITION passes its raw arguments through after
' replacing null tables with empty ones. BICS_GET_Serialized_Queryview converts Booleans to "X" or
' empty-string flags, builds the service properties from the query name and type, and parses the
' returned bytes as XML.
Imports com.sap.bi.et.Communication.RSBOLAP_BICS_CONSUMER
Imports System.IO
Imports System.Xml

Friend Class RSBOLAP_BICS_CONSUMERrfc
    Implements IRSBOLAP_BICS_CONSUMER

#Region " Connection Handling "

    ''' <summary>
    ''' Shared across instances, like the proxy below, so setting SAPConnection on any instance
    ''' redirects all of them.
    ''' </summary>
    Private Shared mConnection As BExSAPConnection
    Private Shared mFUGR As New BExGeneratedRSBOLAP_BICS_CONSUMER
    Private Function pFUGR() As BExGeneratedRSBOLAP_BICS_CONSUMER
        Return mFUGR
    End Function

    Public Property SAPConnection() As BExSAPConnection Implements IRSBOLAP_BICS_CONSUMER.SAPConnection
        Set(ByVal Value As BExSAPConnection)
            mConnection = Value

            If Value Is Nothing Then mFUGR.NCoDestination = Nothing _
              Else mFUGR.NCoDestination = mConnection.NCoDestination
        End Set

        Get
            Return mConnection
        End Get
    End Property


#End Region

    Public Sub InitPrepare() Implements IRSBOLAP_BICS_CONSUMER.InitPrepare

    End Sub

    Public Shared Sub Prepare()
    End Sub
    Public Sub BICS_CONS_GET_VIEW_DEFINITION(ByVal iApplySampleVariables As String, ByRef eDefinition() As Byte, ByRef eMaxMessageType As String, ByRef eHasInputVariables As String, ByRef eRequiresVariableInput As String, ByRef etMessage As BICS_PROV_MESSAGETable, ByRef itServiceDescProperties As RSBOLAP_S_NAME_VALUETable, ByRef itStatisticInfo As RSSTA_S_EVENTINPUTTable) Implements IRSBOLAP_BICS_CONSUMER.BICS_CONS_GET_VIEW_DEFINITION
        ' Null tables are replaced with empty ones, and because the parameters are ByRef the
        ' caller receives those new tables.
        If etMessage Is Nothing Then etMessage = New BICS_PROV_MESSAGETable
        If itServiceDescProperties Is Nothing Then itServiceDescProperties = New RSBOLAP_S_NAME_VALUETable
        If itStatisticInfo Is Nothing Then itStatisticInfo = New RSSTA_S_EVENTINPUTTable
    Try
        pFUGR.BICS_CONS_GET_VIEW_DEFINITION(iApplySampleVariables, eDefinition, eHasInputVariables, eMaxMessageType, eRequiresVariableInput, etMessage, itServiceDescProperties, itStatisticInfo)
    Catch ex As System.Exception
        BExRfcErrorHandling.ThrowBExRfcException(ex)
    End Try
    End Sub
    Public Function BICS_GET_Serialized_Queryview(ByVal iQueryname As String, ByVal iType As String, ByRef eMaxMessageType As String, ByRef etMessage As BICS_PROV_MESSAGETable, Optional ByVal iReplaceMustVariables As Boolean = True, Optional ByRef eHasInputVariables As Boolean = False, Optional ByRef eRequiresVariableInput As Boolean = False) As XmlDocument Implements IRSBOLAP_BICS_CONSUMER.BICS_GET_Serialized_Queryview
        Dim lServiceDescProperties As New RSBOLAP_S_NAME_VALUETable
        Dim lQueryItem As RSBOLAP_S_NAME_VALUE
        Dim localIntHasInputVariables, localIntRequiresVariableInput As String
        Dim localBINTEMPLATEDEFINITION() As Byte
        Dim localMS As MemoryStream
        Dim localQueryview As New XmlDocument

        If etMessage Is Nothing Then etMessage = New BICS_PROV_MESSAGETable
        lQueryItem = New RSBOLAP_S_NAME_VALUE
        ' The service properties hold exactly one pair: iType is the property name and the query
        ' name is its value.
        lQueryItem.NAME = iType
        lQueryItem.VALUE = iQueryname
        lServiceDescProperties.Add(lQueryItem)

        ' The incoming Boolean values are sent as well: True becomes "X" and False becomes an
        ' empty string.
        localIntHasInputVariables = IIf(eHasInputVariables, "X", "")
        localIntRequiresVariableInput = IIf(eRequiresVariableInput, "X", "")
        Try
            ' No statistics table is passed here, unlike BICS_CONS_GET_VIEW_DEFINITION, which
            ' always supplies one.
            pFUGR.BICS_CONS_GET_VIEW_DEFINITION(IIf(iReplaceMustVariables, "X", ""), localBINTEMPLATEDEFINITION, localIntHasInputVariables, eMaxMessageType, localIntRequiresVariableInput, etMessage, lServiceDescProperties, Nothing)
        Catch ex As System.Exception
            BExRfcErrorHandling.ThrowBExRfcException(ex)
        End Try
        ' Only an exact "X" maps back to True; an empty string or any other text gives False.
        eHasInputVariables = (localIntHasInputVariables = "X")
        eRequiresVariableInput = (localIntRequiresVariableInput = "X")

        ' There are three outcomes. A non-empty array is parsed, and XmlDocument.Load throws if
        ' the bytes are not well-formed XML. A zero-length array returns Nothing. A null array
        ' returns the new, empty XmlDocument.
        If Not localBINTEMPLATEDEFINITION Is Nothing Then
            If localBINTEMPLATEDEFINITION.Length > 0 Then
                localMS = New MemoryStream(localBINTEMPLATEDEFINITION)
                localQueryview.Load(localMS)
            Else
                localQueryview = Nothing
            End If
        End If

        Return localQueryview

    End Function

End Class
