Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub Probe()
        Assert.Equal(2, 1 + 1)
    End Sub
End Class
