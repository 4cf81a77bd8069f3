Public Class Form1Tests
    <Fact>
    Public Sub Placeholder()
        Assert.True(True)
    End Sub
End Class
