''' <summary>The amount, column and mobile helpers that the forms call on objFun.</summary>
<Collection("App")>
Public Class ZenleRioTests
    ''' <summary>
    ''' xUnit builds a new test class instance per fact, so each test gets its own ZenleRio.
    ''' </summary>
    Private ReadOnly fun As New ZenleRio.ZenleRio

    <Fact>
    Public Sub AmountTextReadsBackAsTheSameNumber()
        Assert.Equal("1,234.50", fun.FCurrency(1234.5))
        Assert.Equal(1234.5, fun.CurConv(fun.FCurrency("1234.5")))
        Assert.Equal(-75.25, fun.CurConv(fun.FCurrency(-75.25)))
        ' CurConv still finds the amount when label text comes before it.
        Assert.Equal(1234.5, fun.CurConv("Total Dr " & fun.FCurrency(1234.5)))
        Assert.Equal(0.0, fun.CurConv(""))
        Assert.Equal(0.0, fun.CurConv(DBNull.Value))
        Assert.Equal("0.00", fun.FCurrency(Nothing))
    End Sub

    <Fact>
    Public Sub MakeLongFitsTextToTheWidth()
        ' Short text is padded on the right: "Name" has 4 characters, plus 16 spaces, giving width
        ' 20.
        Assert.Equal("Name" & Space(16), fun.MAKELONG("Name", 20))
        Assert.Equal("Addre", fun.MAKELONG("Address", 5))
        Assert.Equal("Address" & Space(13), fun.MAKELONG("Address", 20, False))
        ' With the fourth argument False, over-long text is returned whole instead of cut.
        Assert.Equal("Address", fun.MAKELONG("Address", 5, False, False))
        ' Right alignment pads on the left: 8 characters plus 7 spaces make 15, and cutting keeps
        ' the rightmost 6, "234.50".
        Assert.Equal(Space(7) & "1,234.50", fun.MAKELONG("1,234.50", 15, True, True))
        Assert.Equal("234.50", fun.MAKELONG("1,234.50", 6, True, True))
    End Sub

    <Fact>
    Public Sub CheckValidMobileNamesEachFault()
        ' An empty string means valid, and any fault comes back as message text.
        Assert.Equal("", fun.CheckValidMobile("9876543210"))
        Assert.Contains("10 digits", fun.CheckValidMobile("98765"))
        Assert.Contains("10 digits", fun.CheckValidMobile("98765432101"))
        Assert.Contains("digits only", fun.CheckValidMobile("98765x3210"))
        Assert.Contains("Not Specified", fun.CheckValidMobile(" "))
    End Sub
End Class
