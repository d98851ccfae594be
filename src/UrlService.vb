' Defines a public enumeration of seven consecutive integer codes, 0 through 6.
Imports sapnco
Imports sapnco_utils
Imports com.sap.bi.et.Common
Imports com.sap.bi.et.ControlResources
Imports com.sap.bi.et.Communication.Logon.Control
Imports com.sap.it.nw.services.consumer.http.connectionprofile.connectiondata

#Region "Enumerations"
Public Enum UrlService
    ''' <summary>
    ''' Zero, so an unassigned variable of this type holds None.
    ''' </summary>
    None = 0
    HttpxBExDefault = 1
    Http = 2
    HttpBEx = 3
    Https = 4
    HttpsBEx = 5
    HttpPortal = 6
End Enum
#End Region
