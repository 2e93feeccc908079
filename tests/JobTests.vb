''' <summary>One short test for each job of the program, through Form1's own handlers.</summary>
Public Class JobTests
    Inherits FormTests

    ''' <summary>
    ''' The first pixel of frames that several tests load, {200, 150, 100}, as the frame view should
    ''' paint it at column 1, row 1.
    ''' </summary>
    Private Shared ReadOnly Px1 As Color = Color.FromArgb(200, 150, 100)

    ''' <summary>n frames of two pixels; frame k is (k, 2k, 3k) twice.</summary>
    Private Shared Function Frames(n As Integer) As Byte()()
        ' Byte i of frame k is k * (i Mod 3 + 1), so frame 2 is {2, 4, 6, 2, 4, 6}. The colour at
        ' field 1,1 therefore tells which frame is drawn. Bytes converts with CByte, so 3k must
        ' fit in a byte, which keeps n at 85 or below.
        Return Enumerable.Range(1, n).Select(Function(k) Bytes(6, Function(i) k * (i Mod 3 + 1))).ToArray()
    End Function

    ''' <summary>
    ''' Records each text the current-frame box takes, in order, so a play loop's run of frames can
    ''' be checked. Frames shown before this call are not recorded.
    ''' </summary>
    Private Shared Function Shows(f As Form1) As List(Of String)
        Dim seen As New List(Of String)
        AddHandler f.TBAktFrame.TextChanged, Sub() seen.Add(f.TBAktFrame.Text)
        Return seen
    End Function

    <Fact>
    Sub Job01_StartOpensTheMainWindowAndListsThePorts()
        Dim title As String = Nothing, ports As String() = Nothing, again As String() = Nothing
        ' The timer only ticks once Run below starts the message loop. Closing the window then
        ' ends Run. The list is cleared first, so the second read proves the refresh icon fills it
        ' again.
        After(300, Sub()
                       Dim main = Application.OpenForms.OfType(Of Form1)().Single()
                       title = main.Text
                       ports = main.CBComPorts.Items.Cast(Of String).ToArray()
                       main.CBComPorts.Items.Clear()
                       Raise(main.PBActCom, "Click")
                       again = main.CBComPorts.Items.Cast(Of String).ToArray()
                       main.Close()
                   End Sub)
        Call New Global.Artnet_to_TPM2_Converter.My.MyApplication().Run({})
        Assert.Equal("ATCE Artnet to TPM2 Converter + Editor", title)
        ' Both lists are sorted before comparing, so the order in which ports are listed does not
        ' matter. NotEmpty keeps the test from passing on a machine without ports.
        Dim machine = IO.Ports.SerialPort.GetPortNames().OrderBy(Function(p) p).ToArray()
        Assert.NotEmpty(machine)
        Assert.Equal(machine, ports.OrderBy(Function(p) p))
        Assert.Equal(machine, again.OrderBy(Function(p) p))
    End Sub

    <Fact>
    Sub Job02_TheFolderIconChoosesTheSourceAndTheDestination()
        Dim f = Shown()
        Dim source = TempFile("show.pcap", {0})
        f.ofd.FileName = source
        ' Answering clicks Open on the modal file dialog. Because FileName is preset, the dialog
        ' returns that file.
        Answering("Open", Sub() f.BtnOFD.PerformClick())
        Assert.Equal(source, f.SrcFile.Text)
        Assert.Equal(Path.ChangeExtension(source, "TP2"), f.DstFile.Text)
        Assert.True(f.BtnReadAn.Enabled And f.BtnReadTP2RGB.Enabled And f.BtnReadTP2RGBW.Enabled)
        ' DestFilename follows a path typed into the box, not only the one that was derived.
        f.DstFile.Text = "/tmp/typed.TP2"
        Assert.Equal("/tmp/typed.TP2", f.DestFilename)
    End Sub

    <Fact>
    Sub Job03_ReadArtnetDumpOfPacketsOfFewerThan512Channels()
        Dim f = Shown()
        ' Mod binds before +, so channel i of packet k is k*10 + (i Mod 7). Packet 2, channel 3 is
        ' 20 + 3 = 23.
        Dim packets = Enumerable.Range(1, 5).Select(Function(k) Bytes(510, Function(i) k * 10 + i Mod 7)).ToArray()
        Read(f, TempFile("show.pcap", ArtnetDump(packets)), f.BtnReadAn)
        ' The last packet lies in the 600 bytes at the end that the reader leaves.
        Assert.Equal("4", f.FrameCount.Text)
        Assert.Equal("510", f.LDMXLenth.Text)
        ' data is indexed (frame, channel), both from 1, so channel 3 from 0 is data(2, 4).
        Assert.Equal(23, f.data(2, 4))
        Assert.Equal(Color.FromArgb(10, 11, 12), Field(f, 1, 1))
        Assert.True(f.PbPlay.Visible And f.PbPlayoverCut.Visible And f.BtnWrite.Enabled)
    End Sub

    <Fact>
    Sub Job04_ReadTP2RGBFile()
        ' Each frame is 9 bytes, which is three RGB pixels.
        Dim f = Loaded({200, 150, 100, 10, 20, 30, 1, 2, 3}, {4, 5, 6, 7, 8, 9, 40, 50, 60})
        Assert.Equal("2", f.FrameCount.Text)
        Assert.Equal("9", f.LDMXLenth.Text)
        Assert.Equal(New Byte() {40, 50, 60}, {f.data(2, 7), f.data(2, 8), f.data(2, 9)})
        Assert.Equal(Px1, Field(f, 1, 1))
        ' The third pixel of frame 1 lies in column 3 of the first row.
        Assert.Equal(Color.FromArgb(1, 2, 3), Field(f, 3, 1))
    End Sub

    <Fact>
    Sub Job05_ReadTP2RGBWFileAddsWhiteOntoEachColour()
        Dim f = Shown()
        ' Each frame is two RGBW pixels. Pixel 1, (100, 50, 0) with white 100, becomes (200, 150,
        ' 100), which is Px1. Pixel 2, (10, 20, 30) with white 5, becomes (15, 25, 35). Only RGB
        ' is kept, so the length is 6.
        Read(f, TempFile("show.TP2", Tpm2({100, 50, 0, 100, 10, 20, 30, 5}, {200, 0, 0, 100, 1, 1, 1, 1})), f.BtnReadTP2RGBW)
        Assert.Equal("2", f.FrameCount.Text)
        Assert.Equal("6", f.LDMXLenth.Text)
        Assert.Equal(New Byte() {200, 150, 100, 15, 25, 35}, Enumerable.Range(1, 6).Select(Function(i) f.data(1, i)))
        Assert.Equal(2, f.data(2, 4))
        ' Colour and white above 255 (as output gamma can write them) stay at 255.
        Assert.Equal(New Byte() {255, 100, 100}, Enumerable.Range(1, 3).Select(Function(i) f.data(2, i)))
        Assert.Equal(Px1, Field(f, 1, 1))
    End Sub

    <Fact>
    Sub Job06_WriteTP2FileWritesStartToStop()
        ' With TBStart 2 and no stop set, the written file holds frames 2 and 3, which are fr(1)
        ' and fr(2).
        Dim fr = Frames(3)
        Dim f = Loaded(fr)
        f.TBStart.Text = "2"
        f.DstFile.Text = TempFile("out.TP2")
        Dim said = Answering("OK", Sub() f.BtnWrite.PerformClick())
        Assert.Equal({"Conversion done!"}, said)
        Assert.Equal(Tpm2(fr(1), fr(2)), File.ReadAllBytes(f.DstFile.Text))
    End Sub

    <Fact>
    Sub Job07_FrameViewDrawsTheFrameAsAGrid()
        ' Pixel p (from 0) is (24p, 24p+8, 24p+16). With 8 columns, pixel 7 ends row 1 and pixel 8
        ' starts row 2.
        Dim f = Loaded(Bytes(30, Function(i) 8 * i))
        f.AnzSpalten.Text = "8"
        Raise(f.AnzSpalten, "Leave")
        Assert.Equal(Color.FromArgb(0, 8, 16), Field(f, 1, 1))
        Assert.Equal(Color.FromArgb(168, 176, 184), Field(f, 8, 1))
        Assert.Equal(Color.FromArgb(192, 200, 208), Field(f, 1, 2))
    End Sub

    <Fact>
    Sub Job08_FrameNavigationChangesAndRedrawsTheFrame()
        ' Typing a frame number moves the scrollbar and redraws. Frame k shows (k, 2k, 3k) at
        ' field 1,1.
        Dim f = Loaded(Frames(4))
        f.TBAktFrame.Text = "3"
        Assert.Equal(3, f.HSB1.Value)
        Assert.Equal(Color.FromArgb(3, 6, 9), Field(f, 1, 1))
        f.BtnLastFrame.PerformClick()
        Assert.Equal({"4", "4"}, {f.TBAktFrame.Text, CStr(f.HSB1.Value)})
        Assert.Equal(Color.FromArgb(4, 8, 12), Field(f, 1, 1))
        f.BtnFirstFrame.PerformClick()
        Assert.Equal({"1", "1"}, {f.TBAktFrame.Text, CStr(f.HSB1.Value)})
        f.HSB1.Value = 2
        ' Setting Value does not raise Scroll, so the event is raised as a drag would raise it.
        Raise(f.HSB1, "Scroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, 2))
        Assert.Equal("2", f.TBAktFrame.Text)
        Assert.Equal(Color.FromArgb(2, 4, 6), Field(f, 1, 1))
    End Sub

    <Fact>
    Sub Job09_SetStartframeAndStopframe()
        ' Both buttons copy the current frame as it is; stop may end up before start.
        Dim f = Loaded(Frames(4))
        f.TBAktFrame.Text = "3"
        f.BtnSetStart.PerformClick()
        f.TBAktFrame.Text = "2"
        f.BtnSetStop.PerformClick()
        Assert.Equal({"3", "2"}, {f.TBStart.Text, f.TBStop.Text})
    End Sub

    <Fact>
    Sub Job10_PlayShowsStartToStopUntilTheStopIcon()
        Dim f = Loaded(Frames(60))
        Dim seen = Shows(f)
        f.TBStart.Text = "2"
        f.TBStop.Text = "4"
        Dim clock = Diagnostics.Stopwatch.StartNew()
        ' Raise runs the handler on this thread, so it returns only after the loop ends. The
        ' minimum time shows that frames are paced, not shown at once.
        Raise(f.PbPlay, "Click")
        Assert.Equal({"2", "3", "4"}, seen)
        Assert.InRange(clock.ElapsedMilliseconds, 55, 1000)
        Assert.Equal(Color.FromArgb(4, 8, 12), Field(f, 1, 1))

        seen.Clear()
        f.TBStart.Text = "1"
        f.TBStop.Text = "60"
        f.PbPlay.Capture = True ' as the mouse press on the icon leaves it
        ' The real pointer clicks the stop icon while the play handler is still running. Fewer
        ' than 60 shown frames prove that the loop ended early.
        After(200, Sub() Pointer(f.PbStop))
        Raise(f.PbPlay, "Click")
        Assert.InRange(seen.Count, 1, 40)
        Assert.False(f.PbStop.Visible)
    End Sub

    <Fact>
    Sub Job11_LoopOverTheCutUntilTheStopIcon()
        ' The loop wraps from the stop frame, 6, back to the start frame, 2.
        Dim f = Loaded(Frames(8))
        Dim seen = Shows(f)
        f.TBStart.Text = "2"
        f.TBStop.Text = "6"
        f.PbPlayoverCut.Capture = True
        After(1000, Sub() Pointer(f.PbStop))
        ' Should the click not end the loop, it is ended every 3 s, so that the test fails, not hangs.
        Dim rescue As New Timer With {.Interval = 3000}
        ' The rescue timer sets CondStop, the flag the loop tests.
        AddHandler rescue.Tick, Sub() f.CondStop = True
        rescue.Start()
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Raise(f.PbPlayoverCut, "Click")
        rescue.Dispose()
        ' Ending within 2.9 s shows that the pointer click stopped the loop, not the rescue timer.
        Assert.InRange(clock.ElapsedMilliseconds, 1000, 2900)
        Assert.Equal({"4", "5", "6", "2", "3", "4", "5", "6", "2"}, seen.Take(9))
    End Sub

    <Fact>
    Sub Job12_LivePreviewSendsTPM2FramesToTheLEDController()
        ' The stub script sets the port and the file that collects what the controller received.
        Dim port = Environment.GetEnvironmentVariable("LED_CONTROLLER_PORT")
        Dim received = Environment.GetEnvironmentVariable("LED_CONTROLLER_OUT")
        Assert.True(port IsNot Nothing, "run the tests under stubs/led-controller.sh")
        ' Smart RGBW with GRB turns frame 2's (1, 2, 3) into G0 R1 B2 with W1, and (4, 5, 6) into
        ' 1, 0, 2 with W4. Frame 3's (9, 9, 9) becomes white 9 only.
        Dim f = Loaded({200, 150, 100, 10, 20, 30}, {1, 2, 3, 4, 5, 6}, {9, 9, 9, 0, 0, 0})
        f.TBStart.Text = "2"
        f.CBComPorts.SelectedItem = port
        Assert.True(f.BtnStartSend.Enabled)
        f.CBRGB.Text = "GRB"
        f.CBSmart.Checked = True
        f.CBLeds.Checked = True ' 60 LEDs, more than the frames hold: nothing is cut
        Dim before = New FileInfo(received).Length
        After(500, Sub() f.BtnStopSend.PerformClick())
        f.BtnStartSend.PerformClick()
        ' Once the handler returns, Start is enabled again and Stop is not.
        Assert.True(f.BtnStartSend.Enabled And Not f.BtnStopSend.Enabled)
        ' The pause lets the stub finish writing what arrived.
        Threading.Thread.Sleep(300)
        Dim sent = File.ReadAllBytes(received).Skip(CInt(before)).ToArray()
        ' Two pixels are 8 bytes of RGBW; the header says 9, and one byte of padding fills them.
        Dim frame2 = Tpm2({1, 0, 2, 1, 1, 0, 2, 4, 0})
        Dim frame3 = Tpm2({0, 0, 0, 9, 0, 0, 0, 0, 0})
        Dim cycle = frame2.Concat(frame3).ToArray()
        Assert.True(sent.Length >= 2 * cycle.Length, $"{sent.Length} bytes arrived")
        Assert.Equal(0, sent.Length Mod frame2.Length)
        ' Every byte matches frames 2 and 3 alternating, starting with frame 2.
        For i = 0 To sent.Length - 1
            Assert.Equal(cycle(i Mod cycle.Length), sent(i))
        Next
    End Sub
End Class
