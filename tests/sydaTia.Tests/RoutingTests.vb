''' <summary>
''' Checks the send-eligibility properties of jyRecord against the bCode, hCode, Wecode and Send
''' values that decide them.
''' </summary>
Public Class RoutingTests
    ''' <summary>
    ''' Starts from an initialized record, so only the four routing fields differ between cases.
    ''' </summary>
    Private Shared Function Order(bCode As String, hCode As String, wecode As String, send As String) As clsCalculateStructure.jyRecord
        Dim jy As New clsCalculateStructure.jyRecord
        jy.Initialize()
        jy.bCode = bCode : jy.hCode = hCode : jy.Wecode = wecode : jy.Send = send
        Return jy
    End Function

    <Fact>
    Public Sub PharmacyOrderNeedsWardCode()
        Assert.True(Order("01", "", "W1", "").IsYakgukBuCode)
        Assert.True(Order("01", "", "W1", "").CanSendToYakguk)
        ' bCode "01" still needs a nonblank Wecode, and bCode "02" fails even with one.
        Assert.False(Order("01", "", "", "").CanSendToYakguk)
        Assert.False(Order("02", "", "W1", "").CanSendToYakguk)
    End Sub

    <Fact>
    Public Sub InjectionOrderNeedsWardCodeOnlyForHCode04()
        Assert.True(Order("02", "04", "", "").IsJusaBuCode)
        ' For bCode "02" the ward code matters only when hCode is "04", while bCode "01" with
        ' hCode "01" fails.
        Assert.False(Order("02", "04", "", "").CanSendToJusasil)
        Assert.True(Order("02", "04", "W1", "").CanSendToJusasil)
        Assert.True(Order("02", "01", "", "").CanSendToJusasil)
        Assert.False(Order("01", "01", "", "").CanSendToJusasil)
    End Sub

    <Fact>
    Public Sub SupportSendingTakesOnlyROrY()
        Assert.True(Order("", "", "", "R").CanSendToJiwon)
        Assert.True(Order("", "", "", "Y").CanSendToJiwon)
        Assert.False(Order("", "", "", "N").CanSendToJiwon)
    End Sub
End Class
