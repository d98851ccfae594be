Imports com.sap.bi.et.Communication

''' <summary>
''' Does what a calling program does: logs on with parameters (here to the stand-in back end on
''' this machine), prints the connection's system information, makes one function-group call and
''' logs off.
''' </summary>
Module Program

    Sub Main()
        If Not CommunicationFactory.LogOnFromVBA(False, "DEMO", "demo", "BWD", "localhost", 0, "001", "EN", "", "") Then
            Console.WriteLine("Logon failed.")
            Return
        End If
        Dim lConnection As BExSAPConnection = CommunicationFactory.SAPConnection
        Console.WriteLine("System   " & lConnection.BWSystem & ", client " & lConnection.BWClient)
        Console.WriteLine("User     " & lConnection.BWUser & ", language " & lConnection.BWLanguage)
        Console.WriteLine("Version  " & lConnection.ServerVersion & ", HTTP prefix " & lConnection.HttpPrefix)

        Dim lMessages As New RZX0.RRX_MESGTable
        Dim lSubrc As Integer
        CommunicationFactory.RZX0.rszxMessagesGet("1", lMessages, lSubrc)
        For Each lMessage As RZX0.RRX_MESG In lMessages
            Console.WriteLine("Message  " & lMessage.MSGTY & " " & lMessage.ARBGB & " " & lMessage.TXTNR & ": " & lMessage.TEXT)
        Next

        CommunicationFactory.LogOff()
        Console.WriteLine("Connected after logoff: " & CommunicationFactory.Connected)
    End Sub

End Module
