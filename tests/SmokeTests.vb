Public Class SmokeTests
    <Fact>
    Public Sub ItemExistsFindsAnItemInAList()
        Assert.True(PubFunc.ItemExists("b", "a,b,c", ","))
    End Sub
End Class
