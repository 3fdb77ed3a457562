<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class PadTests
    Inherits PadTest

    <Fact>
    Public Sub KeyClickSendsItsSendString()
        Start()
        Click(Key(0))
        Click(Key(16))
        Assert.Equal({"7", "{ENTER}"}, Sent())
    End Sub
End Class
