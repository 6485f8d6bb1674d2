Public Class UnitTest1

    <Fact>
    Public Sub SelfChecksPass()
        Assert.Equal({0, 0, 0, 0, 0, 0}, {Module2.Test1(), Module2.Test2(), Module2.Test3(), Module2.Test4(), Module2.Test5(), Module2.Test6()})
    End Sub

End Class
