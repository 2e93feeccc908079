''' <summary>The rules and branches that the jobs rest on.</summary>
Public Class RuleTests
    Inherits FormTests

    <Fact>
    Sub WriteAppliesSmartRGBWThenTheLEDLimitThenOutputGamma()
        Dim f = Loaded({200, 150, 100, 10, 20, 30})
        f.DstFile.Text = TempFile("out.TP2")
        Dim written = Function()
                          Answering("OK", Sub() f.BtnWrite.PerformClick())
                          Return File.ReadAllBytes(f.DstFile.Text)
                      End Function
        ' Smart RGBW: the smallest of R, G and B becomes white and is taken off all three.
        f.CBSmart.Checked = True
        Assert.Equal(Tpm2({100, 50, 0, 100, 0, 10, 20, 10}), written())
        ' The LED limit cuts the frame to that many pixels.
        f.CBLeds.Checked = True
        f.TBLeds.Text = "1"
        Assert.Equal(Tpm2({100, 50, 0, 100}), written())
        ' A limit above the frame's pixel count cuts nothing.
        f.TBLeds.Text = "60"
        Assert.Equal(Tpm2({100, 50, 0, 100, 0, 10, 20, 10}), written())
        f.TBLeds.Text = "1"
        ' Output gamma 2.2 curves each byte, white too, after the split.
        f.CbGammaOut.Checked = True
        f.HSBGammaOut.Value = 22
        Assert.Equal(Tpm2({33, 7, 0, 33}), written())
        f.CBSmart.Checked = False
        Assert.Equal(Tpm2({149, 79, 33}), written())
    End Sub

    <Fact>
    Sub FrameViewKeepsColumnsWashesOutPastTheLimitAndFollowsGammaAndSnake()
        Dim px = Enumerable.Range(0, 10).Select(Function(i) Color.FromArgb(20 * i + 2, 128, 254 - 20 * i)).ToArray()
        Dim payload = px.SelectMany(Function(c) New Byte() {c.R, c.G, c.B}).ToArray()
        Dim f = Loaded(payload)
        f.AnzSpalten.Text = "100"
        Raise(f.AnzSpalten, "Leave")
        Assert.Equal("64", f.AnzSpalten.Text)
        f.AnzSpalten.Text = "4"
        Raise(f.AnzSpalten, "Leave")
        Assert.Equal("8", f.AnzSpalten.Text)
        Assert.Equal(px(8), Field(f, 1, 2))

        f.TBLeds.Text = "3"
        f.CBLeds.Checked = True
        Assert.Equal(px(2), Field(f, 3, 1))
        Assert.Equal(Color.FromArgb(px(3).R \ 2 + 127, 191, px(3).B \ 2 + 127), Field(f, 4, 1))
        f.CBLeds.Checked = False

        f.HSBGamma.Value = 22
        f.CBGamma.Checked = True
        Assert.Equal(56, Field(f, 1, 1).G)
        f.CBGamma.Checked = False

        ' Snake Mode runs every other row back; Start Right begins the first row at the right.
        f.CbSnakeMode.Checked = True
        Assert.Equal(px(0), Field(f, 1, 1))
        Assert.Equal(px(8), Field(f, 8, 2))
        f.CbStartRight.Checked = True
        Assert.Equal(px(0), Field(f, 8, 1))
        Assert.Equal(px(8), Field(f, 1, 2))
    End Sub

    <Fact>
    Sub LivePreviewOnAPortThatCannotBeOpenedSaysSoAndGivesTheButtonsBack()
        Dim f = Loaded({1, 2, 3, 4, 5, 6})
        ' A port that was listed and is gone when Start is clicked.
        f.CBComPorts.Items.Add("/dev/ttyACM-gone")
        f.CBComPorts.SelectedItem = "/dev/ttyACM-gone"
        Dim said = Answering("OK", Sub() f.BtnStartSend.PerformClick())
        Assert.Equal({"Error Openning SerialPort"}, said)
        Assert.True(f.BtnStartSend.Enabled And Not f.BtnStopSend.Enabled)
    End Sub
End Class
