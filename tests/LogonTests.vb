Imports Xunit

Public Class LogonTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CommunicationFactory.LogOff()
    End Sub

    <Fact>
    Public Sub LogOnFromVBA_ConnectsAndReadsSystemInformation()
        TestBackend.UseData()
        Assert.True(TestBackend.LogOn())
        Assert.True(CommunicationFactory.Connected)
        Dim lConnection As BExSAPConnection = CommunicationFactory.SAPConnection
        Assert.Equal("BWT", lConnection.BWSystem)
        Assert.Equal("001", lConnection.BWClient)
        Assert.Equal(TestBackend.User, lConnection.BWUser)
        Assert.Equal("EN", lConnection.BWLanguage)
        Assert.Equal("http://localhost:8000", lConnection.HttpPrefix)
    End Sub

End Class
