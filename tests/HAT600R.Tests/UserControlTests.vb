''' <summary>001_UserControl: the toolbar IP box (EditConfig_ is tested through Frm_Sync in PagesTests).</summary>
Public Class UserControlTests

    <Fact>
    Public Sub IpAddr_TakesAnAddressAndRaisesValueChange()
        Dim ip As New UserControl.IpAddr
        Dim raised As Integer = 0
        AddHandler ip.IpAddr_ValueChange, Sub(s, e) raised += 1
        ip.IpAddress = "127.0.0.1"
        Assert.Equal(127L, ip.Addr1)
        Assert.Equal(1L, ip.Addr4)
        Assert.Equal("127.0.0.1", ip.IpAddress)
        Assert.True(raised > 0)
    End Sub

End Class
