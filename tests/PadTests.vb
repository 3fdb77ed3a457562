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

    <Fact>
    Public Sub ReleasingAltSendsThePreviewUnlessAltSendIsOff()
        Start()
        For Each AltSend As Boolean In {True, False}
            Xdo("keydown alt")
            Click(Key(8))
            Click(Key(9))
            Assert.Equal("12", Pad.txtSendString.Text)
            Xdo("keyup alt")
            Pump(0.5)
            Assert.Equal(If(AltSend, {"12"}, {}), Sent())
            Assert.Equal(If(AltSend, "", "12"), Pad.txtSendString.Text)
            Click(Pad.btnClear)
            Click(Pad.picIcon, 3)
            Click(Pad.tsmAltSend)
        Next
    End Sub
End Class
