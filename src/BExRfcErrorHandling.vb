Imports SAP.Middleware.Connector


''' <summary>
''' Handles SAP NCo and RFC Lib 3.0 exceptions 
''' Translates them into BExRfcRuntimeException or BExRfcException (derived from BExSystemException)
''' Then O.S. WAD is able to handle it in a proper way
''' </summary>

Public Class BExRfcErrorHandling


    ''' <summary>
    ''' Throws BExRfcException and BExRfcRuntimeException in dependence of thrown exception
    ''' </summary>
    ''' <param name="iEx">thrown exception</param>
    Friend Shared Sub ThrowBExRfcException(ByVal iEx As Exception)
        'if iEx is an ABAP error which occurs during RFC call
        'which will force the user to login again
        'we should handle it here
        If TypeOf iEx Is RfcAbapBackgroundRfcException OrElse _
           TypeOf iEx Is RfcAbapBaseException OrElse _
           TypeOf iEx Is RfcAbapClassException OrElse _
           TypeOf iEx Is RfcAbapClassicException OrElse _
           TypeOf iEx Is RfcAbapException OrElse _
           TypeOf iEx Is RfcAbapMessageException OrElse _
           TypeOf iEx Is RfcAbapRuntimeException OrElse _
           TypeOf iEx Is RfcConfigurationException OrElse _
           TypeOf iEx Is RfcFunctionNotFoundException OrElse _
           TypeOf iEx Is RfcInvalidCodepageException OrElse _
           TypeOf iEx Is RfcInvalidServerFunctionException OrElse _
           TypeOf iEx Is RfcLogonException OrElse _
           TypeOf iEx Is RfcResourceException OrElse _
           TypeOf iEx Is RfcServerApplicationException OrElse _
           TypeOf iEx Is RfcServerAuthenticationException OrElse _
           TypeOf iEx Is RfcServerAuthorizationException OrElse _
           TypeOf iEx Is RfcUnsupportedPartnerException Then

            ' These become BExRfcRuntimeException, keeping the message and full type name with
            ' code 0. They are tested first, as they all derive from RfcBaseException too.
            Throw New BExRfcRuntimeException(iEx.Message, iEx.GetType.ToString, 0)

            'if iEx is an RFC/NCo system error we should handle it here
        ElseIf TypeOf iEx Is RfcBaseException OrElse _
               TypeOf iEx Is RfcCommunicationCanceledException OrElse _
               TypeOf iEx Is RfcCommunicationException OrElse _
               TypeOf iEx Is RfcInvalidParameterException OrElse _
               TypeOf iEx Is RfcInvalidStateException OrElse _
               TypeOf iEx Is RfcPassportException OrElse _
               TypeOf iEx Is RfcSerializationException OrElse _
               TypeOf iEx Is RfcTypeConversionException Then

            ' The remaining connector errors become BExRfcException, again keeping the message and
            ' full type name, e.g. SAP.Middleware.Connector.RfcCommunicationException, with code 0.
            Throw New BExRfcException(iEx.Message, iEx.GetType.ToString, 0)

        Else
            'if we get here, then pass on exception without chance
            Throw iEx
        End If
    End Sub


    ''' <summary>
    ''' Throws BExRfcRuntimeException in dependence of iAbapException
    ''' </summary>
    ''' <param name="iAbapException">name of ABAP class based exception which occurs when calling an RFC</param>
    Friend Shared Sub ThrowRfcAbapException(ByVal iAbapException As String)
        ' Only the ABAP exception name is passed; there is no connector message or type to carry
        ' here.
        Throw New BExRfcRuntimeException(iAbapException)
    End Sub


End Class
