''' <summary>001_UserControl: the toolbar IP box and the EditConfig_ rows of Frm_Sync.</summary>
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

    <Fact>
    Public Sub EditConfig_ShowsRawOverScaleAndGivesBackRaw()
        Dim ec As New UserControl.EditConfig_   ' set as Frm_Sync's designer sets EditConfig_2
        ec.CNTScale = 100 : ec.CNumIncrement = 0.01 : ec.CNumMax = 0.5 : ec.CNumMin = 0 : ec.CNumPoint = 2
        ec.CTrackMax = 50 : ec.CTrackMin = 0 : ec.CValue = 50
        Dim num = CType(ec.Controls("NumericUpDown1"), NumericUpDown)
        Assert.Equal(0.5D, num.Value)
        Assert.Equal(2, num.DecimalPlaces)
        num.Value = 0.07D                        ' the user sets 0.07 Hz
        Assert.Equal(7L, ec.CValue)
        Assert.Equal(7, CType(ec.Controls("TrackBar1"), TrackBar).Value)
        ec.CValue = 9999                         ' out of range: clamped, no throw
        Assert.Equal(50L, ec.CValue)
    End Sub

End Class
