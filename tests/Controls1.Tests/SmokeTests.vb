Public Class SmokeTests
    <Fact>
    Public Sub LabelBuilds()
        Dim o As New Controls1.Label()
        Assert.NotNull(o)
    End Sub
End Class
