''' <summary>
''' Loads a sequence of RGB frames, either from a capture holding Art-Net packets or from TP2 files
''' of RGB or RGBW records, and previews any frame as a grid of coloured cells. It then writes the
''' frames to a TP2 file or streams them to a serial port. Each reader scans the whole file twice:
''' the first pass counts frames and reads the channel count, and the second sizes the shared data
''' array from those and fills one row per frame, starting at row 1 and column 1. Navigation,
''' playback and sending all change the frame by setting TBAktFrame.Text, whose handler redraws the
''' grid. The playback and send loops pump window messages while they wait, so the Stop buttons can
''' set CondStop, and each loop clears it when it ends. Start and stop frames, the LED limit, Smart
''' RGBW and output gamma shape what is written or sent.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Length of the loaded file; the readers' scan loops stop relative to it.
    ''' </summary>
    Dim BytesToRead As Long
    ''' <summary>
    ''' Scan position into Buffer, shared by both passes of each reader and reset to 0 before each
    ''' pass.
    ''' </summary>
    Dim ReadPos As Integer = 0
    ''' <summary>
    ''' Bytes to match, used from index 1 up; index 0 is never read. The Art-Net reader fills
    ''' entries 1 to 10, and the TP2 readers refill entries 1 to 3 with their start and stop bytes.
    ''' </summary>
    Dim SeekArray(10) As Byte
    Dim ANOpCode As Integer = &H5000
    ''' <summary>
    ''' Channel count taken from the last header parsed. Every row of data is read, drawn, written
    ''' and sent with this single width, and the RGBW reader converts it to its RGB width at the
    ''' end.
    ''' </summary>
    Dim DMX_Lenth As UInt16
    Dim ReadArray(6) As Byte
    Dim DMXLengthL As Byte
    Dim DMXLengthH As Byte
    ''' <summary>
    ''' After loading, this is one past the last frame stored, so valid frames are 1 to AnzFrames -
    ''' 1.
    ''' </summary>
    Dim AnzFrames As UInteger
    ''' <summary>
    ''' Frame currently shown, kept in step with HSB1 and TBAktFrame.
    ''' </summary>
    Dim AktFrame As UInteger
    Public DestFilename As String
    ''' <summary>
    ''' Column counter used only while DrawData walks the grid; it restarts at 1 on each row.
    ''' </summary>
    Dim Spalten As Byte
    Dim minValue As Byte
    ''' <summary>
    ''' Indexed (frame, channel). Row 0 and column 0 stay unused, and each frame holds its RGB bytes
    ''' at columns 1 to DMX_Lenth.
    ''' </summary>
    Public data As Byte(,)
    Public Buffer As Byte()
    ''' <summary>
    ''' Stop request, set by the Stop buttons or by a failing serial write. The play, loop and send
    ''' loops test it after each frame and clear it when they end.
    ''' </summary>
    Public CondStop As Boolean = False


    Private Sub BtnReadAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadAn.Click
        ' Reads the whole capture into Buffer, then makes two passes over it looking for the
        ' ten-byte pattern in SeekArray. The first pass counts frames and the second copies their
        ' channel data.
        Dim fs As New System.IO.FileStream(ofd.FileName, IO.FileMode.Open, IO.FileAccess.Read, System.IO.FileShare.Read)
        Dim x As UShort
        BytesToRead = fs.Length
        FsBalken.Maximum = BytesToRead
        FsBalken.Visible = True
        ReDim Buffer(0 To BytesToRead)
        fs.Read(Buffer, 0, BytesToRead)
        fs.Close()

        SeekArray(1) = &H41        'A
        SeekArray(2) = &H72        'r
        SeekArray(3) = &H74        't
        SeekArray(4) = &H2D        '-
        SeekArray(5) = &H4E        'N
        SeekArray(6) = &H65        'e
        SeekArray(7) = &H74        't
        SeekArray(8) = &H0
        SeekArray(9) = &H0
        SeekArray(10) = &H50       'Pte       "Art-Net" 0 0 'P'

        ReadPos = 0
        AnzFrames = 0

        Do
            ' The scan and the outer loop both stop 600 bytes before the end of the file, so a
            ' packet whose header starts in that tail is not counted.
            Do While Buffer(ReadPos) <> SeekArray(1) And ReadPos < BytesToRead - 600 'A s u c h e   n a c h   A r t - N e t
                ReadPos = ReadPos + 1
            Loop
            ' Steps past the 'A' before comparing the next byte. On any mismatch, the outer loop
            ' resumes the search from where the comparison stopped.
            ReadPos = ReadPos + 1

            If Buffer(ReadPos) = SeekArray(2) Then
                ReadPos = ReadPos + 1
                If Buffer(ReadPos) = SeekArray(3) Then 'Art-N
                    ReadPos = ReadPos + 1
                    If Buffer(ReadPos) = SeekArray(4) Then
                        ReadPos = ReadPos + 1
                        If Buffer(ReadPos) = SeekArray(5) Then 'Art-Net
                            ReadPos = ReadPos + 1
                            If Buffer(ReadPos) = SeekArray(6) Then 'Art-Net
                                ReadPos = ReadPos + 1

                                If Buffer(ReadPos) = SeekArray(7) Then 'Art-Net
                                    ReadPos = ReadPos + 1
                                    If Buffer(ReadPos) = SeekArray(8) Then 'Art-Net
                                        ReadPos = ReadPos + 1
                                        If Buffer(ReadPos) = SeekArray(9) Then 'Art-Net
                                            ReadPos = ReadPos + 1
                                            If Buffer(ReadPos) = SeekArray(10) Then 'Art-Net
                                                ' From the final pattern byte, seven more bytes land
                                                ' on the length's high byte, which comes before the
                                                ' low byte.
                                                ReadPos = ReadPos + 7
                                                AnzFrames = AnzFrames + 1
                                                DMXLengthH = Buffer(ReadPos)  'Länge des Frames
                                                DMXLengthL = Buffer(ReadPos + 1)   'Länge des Frames
                                                ' Example: a high byte of 2 and a low byte of 0 give
                                                ' 512 channels.
                                                DMX_Lenth = 256 * DMXLengthH + DMXLengthL
                                                ReadPos = ReadPos + 2
                                                ' Jumps over the channel data, so the next search
                                                ' starts after this packet.
                                                ReadPos = ReadPos + DMX_Lenth 'Adresse des ersten Bytes nach diesem Frame
                                                FrameCount.Text = AnzFrames


                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Loop While ReadPos <= BytesToRead - 600

        ' Shows the count from the last packet found; that same value sets the width of data
        ' below.
        LDMXLenth.Text = DMX_Lenth
        Me.Update()

        ' Sized from the first pass: rows 0 to AnzFrames and columns 0 to DMX_Lenth, with row 0
        ' and column 0 left unused.
        ReDim data(0 To AnzFrames, 0 To DMX_Lenth)

        ' The second pass repeats the same search from the start, this time copying each packet's
        ' channels.
        ReadPos = 0
        AnzFrames = 0

        Do
            Do While Buffer(ReadPos) <> SeekArray(1) And ReadPos < BytesToRead - 600 'A s u c h e   n a c h   A r t - N e t
                ReadPos = ReadPos + 1
            Loop

            ReadPos = ReadPos + 1

            If Buffer(ReadPos) = SeekArray(2) Then
                ReadPos = ReadPos + 1
                If Buffer(ReadPos) = SeekArray(3) Then 'Art-N
                    ReadPos = ReadPos + 1
                    If Buffer(ReadPos) = SeekArray(4) Then
                        ReadPos = ReadPos + 1
                        If Buffer(ReadPos) = SeekArray(5) Then 'Art-Net
                            ReadPos = ReadPos + 1
                            If Buffer(ReadPos) = SeekArray(6) Then 'Art-Net
                                ReadPos = ReadPos + 1

                                If Buffer(ReadPos) = SeekArray(7) Then 'Art-Net
                                    ReadPos = ReadPos + 1
                                    If Buffer(ReadPos) = SeekArray(8) Then 'Art-Net
                                        ReadPos = ReadPos + 1
                                        If Buffer(ReadPos) = SeekArray(9) Then 'Art-Net
                                            ReadPos = ReadPos + 1
                                            If Buffer(ReadPos) = SeekArray(10) Then 'Art-Net
                                                ReadPos = ReadPos + 7
                                                AnzFrames = AnzFrames + 1
                                                DMXLengthH = Buffer(ReadPos)  'Länge des Frames
                                                DMXLengthL = Buffer(ReadPos + 1)   'Länge des Frames
                                                DMX_Lenth = 256 * DMXLengthH + DMXLengthL
                                                ReadPos = ReadPos + 2

                                                'Startcode entfernen
                                                For x = 1 To (DMX_Lenth - 2) Step 3
                                                    ' Copies whole triplets only. With 512 channels, x
                                                    ' runs 1, 4, … 508, which stores 510 bytes and
                                                    ' leaves the last two channels out.
                                                    data(AnzFrames, x) = Buffer(ReadPos)
                                                    data(AnzFrames, x + 1) = Buffer(ReadPos + 1)
                                                    data(AnzFrames, x + 2) = Buffer(ReadPos + 2)
                                                    ReadPos = ReadPos + 3
                                                Next


                                                FrameCount.Text = AnzFrames
                                                ' Shows the usable channel count as a multiple of
                                                ' three: 512 shows as 510.
                                                LDMXLenth.Text = Fix(DMX_Lenth / 3) * 3
                                                Me.Update()
                                                ' The progress bar tracks the scan position, since
                                                ' its maximum is the file length.
                                                FsBalken.Value = ReadPos
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Loop While ReadPos <= BytesToRead - 600
        ' As in the TP2 readers, AnzFrames ends one past the last frame, so that the stop frame,
        ' the scrollbar maximum and >| (AnzFrames - 1) are the last frame read.
        AnzFrames = AnzFrames + 1

        ' Selects the whole range and shows frame 1.
        TBStart.Text = 1
        TBStop.Text = AnzFrames - 1
        HSB1.Maximum = AnzFrames - 1
        ' The scrollbar pages by ten frames only when there are 20 or more frames.
        If HSB1.Maximum < 20 Then HSB1.LargeChange = 1 Else HSB1.LargeChange = 10

        HSB1.Value = 1
        TBAktFrame.Text = 1
        DrawData(1)
        Beep()
        FsBalken.Visible = False
        PbPlay.Visible = True
        PbPlayoverCut.Visible = True
        BtnWrite.Enabled = True
        Me.Update()

    End Sub


    Private Sub DstFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DstFile.TextChanged
        ' Keeps DestFilename in step with edits to the destination box; BtnOFD sets both.
        DestFilename = DstFile.Text
    End Sub

    Private Sub BtnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWrite.Click
        ' Sized from the four-byte Smart layout times the frame count, and reused for every frame.
        Dim FrameBuffer(DMX_Lenth / 3 * 4 * AnzFrames) As Byte
        Dim CFrame As UInteger
        ' The file is created before the range is read from the text boxes, and Finally closes it
        ' even when a conversion or a write throws.
        Dim fs As New System.IO.FileStream(DestFilename, IO.FileMode.Create, System.IO.FileAccess.Write, IO.FileShare.Write)
        Try
            Dim VStart As UInteger = TBStart.Text
            Dim FrLen As UInteger
            Dim ByteCounter As UInteger
            Dim y As UShort
            Dim x As UShort
            Dim VStop As UInteger = TBStop.Text

            ' Each frame in the range, inclusive, becomes one record: two start bytes, two length
            ' bytes, FrLen data bytes and one stop byte.
            For CFrame = VStart To VStop

                'Startcode einfügen und Offset 0=>3 usw.
                ByteCounter = 0
                ' Builds the bytes for all triplets of the frame first; the LED limit only
                ' shortens how many of them are written.
                For x = 1 To DMX_Lenth - 2 Step 3
                    ' Smart RGBW moves the part shared by all three colours into a fourth byte.
                    ' For example, (30,80,50) has minimum 30 and becomes (0,50,20,30).
                    If CBSmart.Checked Then
                        minValue = data(CFrame, x + 2)
                        If data(CFrame, x + 1) < minValue Then minValue = data(CFrame, x + 1)
                        If data(CFrame, x) < minValue Then minValue = data(CFrame, x)

                        FrameBuffer(ByteCounter) = data(CFrame, x) - minValue
                        FrameBuffer(ByteCounter + 1) = data(CFrame, x + 1) - minValue
                        FrameBuffer(ByteCounter + 2) = data(CFrame, x + 2) - minValue
                        FrameBuffer(ByteCounter + 3) = minValue

                        ' Output gamma is applied after the split, to all four bytes.
                        If CbGammaOut.Checked Then
                            FrameBuffer(ByteCounter) = Gamma(FrameBuffer(ByteCounter), HSBGammaOut.Value)
                            FrameBuffer(ByteCounter + 1) = Gamma(FrameBuffer(ByteCounter + 1), HSBGammaOut.Value)
                            FrameBuffer(ByteCounter + 2) = Gamma(FrameBuffer(ByteCounter + 2), HSBGammaOut.Value)
                            FrameBuffer(ByteCounter + 3) = Gamma(FrameBuffer(ByteCounter + 3), HSBGammaOut.Value)
                        End If

                        ByteCounter = ByteCounter + 4
                    Else
                        FrameBuffer(ByteCounter) = data(CFrame, x)
                        FrameBuffer(ByteCounter + 1) = data(CFrame, x + 1)
                        FrameBuffer(ByteCounter + 2) = data(CFrame, x + 2)
                        If CbGammaOut.Checked Then
                            FrameBuffer(ByteCounter) = Gamma(FrameBuffer(ByteCounter), HSBGammaOut.Value)
                            FrameBuffer(ByteCounter + 1) = Gamma(FrameBuffer(ByteCounter + 1), HSBGammaOut.Value)
                            FrameBuffer(ByteCounter + 2) = Gamma(FrameBuffer(ByteCounter + 2), HSBGammaOut.Value)

                        End If
                        ByteCounter = ByteCounter + 3
                    End If
                Next
                fs.WriteByte(&HC9)
                fs.WriteByte(&HDA)
                ' Counts whole triplets only: 512 channels give 510.
                FrLen = Fix(DMX_Lenth / 3) * 3

                ' With the LED limit set to 60, FrLen is 180, and Smart RGBW turns that into 180 / 3 *
                ' 4 = 240. A limit above the frame's pixel count cuts nothing.
                If CBLeds.Checked AndAlso CDbl(TBLeds.Text) * 3 < FrLen Then FrLen = CDbl(TBLeds.Text) * 3
                If CBSmart.Checked Then FrLen = FrLen / 3 * 4
                ' The length is written high byte first: 510 is written as 1 then 254.
                DMXLengthH = FrLen >> 8
                DMXLengthL = FrLen And 255
                fs.WriteByte(DMXLengthH)
                fs.WriteByte(DMXLengthL)

                ' Writes from the start of FrameBuffer, so a lower LED limit keeps the first
                ' pixels.
                For y = 0 To FrLen - 1
                    fs.WriteByte(FrameBuffer(y))
                Next

                fs.WriteByte(&H36)
            Next
        Finally
            fs.Close()
        End Try
        MsgBox("Conversion done!")
    End Sub

    ''' <summary>
    ''' Paints one frame as a grid of 20-pixel cells on a 21-pixel pitch, with AnzSpalten cells per
    ''' row, the first row at y 301 and the first column at x 21. Nothing is drawn unless the
    ''' channel count is above 3 and the LED box holds text.
    ''' </summary>
    Private Sub DrawData(ByVal Frame As UInteger)
        Dim MyBrush As New SolidBrush(Color.LightGray)

        Dim r, g, b As Byte
        Dim gManager As Graphics
        Dim destrect As Rectangle
        Dim x, y As Integer
        Dim Reversed As Boolean
        Dim n As UShort


        Dim d As UShort
        Dim FieldSize As UShort

        If DMX_Lenth > 3 Then
            gManager = Me.CreateGraphics
            Spalten = 1
            n = 1

            FieldSize = 20               'Feldgröße = 20 Pixel

            ' The colour choice below calls CDbl on TBLeds.Text for every cell, because And
            ' evaluates both sides, so an empty box has to skip the loop.
            If TBLeds.Text <> "" Then
                For d = 1 To DMX_Lenth - 2 Step 3

                    r = data(Frame, d)
                    g = data(Frame, d + 1)
                    b = data(Frame, d + 2)
                    ' Preview gamma changes only the drawn colours, never data.
                    If CBGamma.Checked Then
                        r = Gamma(r, HSBGamma.Value)
                        g = Gamma(g, HSBGamma.Value)
                        b = Gamma(b, HSBGamma.Value)
                    End If

                    ' Pixels past the LED limit are drawn halfway to white. With a limit of 60,
                    ' pixel 61 starts at d 181 and 181/3 is above 60, so it is washed out; pixel
                    ' 60, at d 178, is not.
                    If CBLeds.Checked And (d / 3 > CDbl(TBLeds.Text)) Then
                        MyBrush.Color = Color.FromArgb(r / 2 + 127, g / 2 + 127, b / 2 + 127)
                    Else
                        MyBrush.Color = Color.FromArgb(r, g, b)
                    End If
                    ' Counting rows from 0, a row is drawn right to left when its number, XORed
                    ' with Start Right, is odd: the first row starts at the left, or at the right
                    ' with Start Right. Without Snake Mode every row is drawn left to right.
                    Reversed = ((n - 1) And 1) Xor CbStartRight.CheckState
                    If CbSnakeMode.CheckState And Reversed Then
                        ' Mirrors the column: with 16 columns, column 1 lands at x 336 and column
                        ' 16 at x 21.
                        x = ((CDbl(AnzSpalten.Text) + 1) * (FieldSize + 1)) - Spalten * (FieldSize + 1)
                    Else
                        x = Spalten * (FieldSize + 1)
                    End If
                    y = n * (FieldSize + 1) + 280
                    destrect = New Rectangle(x, y, FieldSize, FieldSize)

                    gManager.FillRectangle(MyBrush, destrect)

                    ' Moves across the row and wraps to column 1 of the next row after AnzSpalten
                    ' cells.
                    If Spalten < CDbl(AnzSpalten.Text) Then
                        Spalten = Spalten + 1
                    Else
                        Spalten = 1
                        n = n + 1
                    End If
                Next
            End If
            gManager.Dispose()
        End If
        MyBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Every frame change is drawn from here, since the buttons, the scrollbar and playback all set
    ''' this box's text. The scrollbar is moved only when the number differs from AktFrame, so a
    ''' change that came from the scrollbar is not sent back to it.
    ''' </summary>
    Private Sub TBAktFrame_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBAktFrame.TextChanged
        If TBAktFrame.Text <> "" Then
            If CDbl(TBAktFrame.Text) <> AktFrame Then
                AktFrame = TBAktFrame.Text
                HSB1.Value = AktFrame
            End If
            ' DMX_Lenth stays 0 until a file has been read, so nothing is drawn before that.
            If DMX_Lenth > 0 Then DrawData(AktFrame)
            Me.Update()
        End If
    End Sub

    Private Sub BtnFirstFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirstFrame.Click
        AktFrame = 1
        HSB1.Value = AktFrame
        ' Setting the box redraws the frame through its TextChanged handler.
        TBAktFrame.Text = AktFrame
    End Sub

    Private Sub BtnLastFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLastFrame.Click
        ' AnzFrames is one past the last frame, so this selects the last frame read.
        AktFrame = AnzFrames - 1
        HSB1.Value = AktFrame
        TBAktFrame.Text = AktFrame
    End Sub

    Private Sub BtnSetStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetStart.Click
        ' The current frame becomes the first frame written, played or sent.
        TBStart.Text = AktFrame
    End Sub


    Private Sub BtnSetStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetStop.Click
        TBStop.Text = AktFrame
    End Sub

    ''' <summary>
    ''' Plays the range once, with a 20 ms wait per frame on top of drawing time; Wait pumps
    ''' messages so PbStop can set CondStop.
    ''' </summary>
    Private Sub PbPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbPlay.Click
        PbPlay.Capture = False
        Dim CFrame As UInteger
        PbStop.Visible = True
        Dim VStart As UInteger = TBStart.Text
        Dim VStop As UInteger = TBStop.Text

        For CFrame = VStart To VStop
            TBAktFrame.Text = CFrame
            Wait(20)
            If CondStop Then Exit For
        Next
        ' Cleared here so the next play, loop or send starts without a pending stop.
        CondStop = False
    End Sub

    ''' <summary>
    ''' Busy-waits for ms milliseconds while processing window messages. Any click handled during
    ''' the wait runs its handler, including ones that set CondStop or change the frame.
    ''' </summary>
    Sub Wait(ByVal ms As Integer)
        Dim finished As DateTime

        finished = DateTime.Now.AddMilliseconds(ms)
        Do While finished > DateTime.Now
            Application.DoEvents()
        Loop
    End Sub


    Private Sub PbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbStop.Click
        CondStop = True
        PbStop.Visible = False
    End Sub

    Private Sub HSB1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSB1.Scroll
        ' AktFrame is set before the text, so the TextChanged handler sees no difference and
        ' leaves the scrollbar alone.
        AktFrame = HSB1.Value
        TBAktFrame.Text = AktFrame
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        GetSerialPortNames()
    End Sub

    Private Sub Form1_FormClosing(sender As System.Object, e As System.EventArgs) Handles MyBase.FormClosing
        If SerialPort1.IsOpen = True Then SerialPort1.Close()
    End Sub


    ''' <summary>
    ''' Refills the port list from the names the system reports at the moment of the call.
    ''' </summary>
    Sub GetSerialPortNames()
        Dim sp As String

        ' Get a list of serial port names.
        CBComPorts.Items.Clear()

        For Each sp In My.Computer.Ports.SerialPortNames
            CBComPorts.Items.Add(sp)
        Next
    End Sub

    Private Sub CBComPorts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBComPorts.SelectedIndexChanged
        ' Sending needs a port, so the button is enabled only after one is picked.
        BtnStartSend.Enabled = True
    End Sub

    ''' <summary>
    ''' Streams the start-to-stop range to the serial port over and over, one record per frame,
    ''' until the stop button or a failed write sets CondStop. Unlike the file writer, it applies
    ''' the channel order from CBRGB and pads Smart frames to a multiple of three bytes.
    ''' </summary>
    Private Sub BtnStartSend_Click(sender As System.Object, e As System.EventArgs) Handles BtnStartSend.Click
        ' One record buffer, rebuilt for every frame.
        Dim FrameBuffer(DMX_Lenth / 3 * 4 + 10 * AnzFrames) As Byte
        Dim CFrame As UInteger
        Dim VStart As UInteger
        Dim VStop As UInteger
        Dim ByteCounter As UInteger
        Dim DataLen As UInteger
        Dim x As Long
        Dim bb As Byte
        Dim gb As Byte
        Dim rb As Byte
        Dim FrLen As UInt16


        SerialPort1.PortName = CBComPorts.Text
        SerialPort1.BaudRate = CBBaud.Text

        Try
            ' A failed open only shows a message. IsOpen then stays false, the send loop is
            ' skipped and the buttons are restored at the end.
            If Not SerialPort1.IsOpen Then SerialPort1.Open()
        Catch ex As Exception
            MsgBox("Error Openning SerialPort")
        End Try
        BtnStartSend.Enabled = False
        BtnStopSend.Enabled = True

        If SerialPort1.IsOpen Then
            Do

                ' The range is reread on each pass, so it can be changed while sending.
                VStart = TBStart.Text
                VStop = TBStop.Text


                For CFrame = VStart To VStop
                    'Prüfen ob Smart-rgbw aktiv
                    ' A limit above the frame's pixel count cuts nothing, as in the file written.
                    If CBLeds.Checked AndAlso CDbl(TBLeds.Text) * 3 <= DMX_Lenth Then
                        ' With the limit in use, DataLen counts the RGB source bytes and FrLen the
                        ' bytes sent. For example, 61 LEDs in Smart mode give 244 bytes, one past
                        ' a multiple of three, so FrLen becomes 246.
                        If CBSmart.Checked Then
                            DataLen = TBLeds.Text * 4
                            FrLen = DataLen
                            ' The expression is ten times the remainder of DataLen divided by
                            ' three, cut to a whole number. A remainder of 1 gives 3 and adds two
                            ' bytes; a remainder of 2 gives 6 and adds one, so FrLen is rounded up
                            ' to a multiple of three.
                            If Fix(DataLen / 0.3 - Fix(DataLen / 3) * 10) = 3 Then FrLen = DataLen + 2
                            If Fix(DataLen / 0.3 - Fix(DataLen / 3) * 10) = 6 Then FrLen = DataLen + 1
                            DataLen = TBLeds.Text * 3
                        Else
                            DataLen = TBLeds.Text * 3
                            FrLen = DataLen
                        End If
                    Else
                        If CBSmart.Checked Then
                            ' Without the limit the whole frame is used: 510 usable channels give
                            ' 170 pixels and 680 Smart bytes, padded to 681.
                            DataLen = Fix(DMX_Lenth / 3) * 4
                            FrLen = DataLen
                            If Fix(DataLen / 0.3 - Fix(DataLen / 3) * 10) = 3 Then FrLen = DataLen + 2
                            If Fix(DataLen / 0.3 - Fix(DataLen / 3) * 10) = 6 Then FrLen = DataLen + 1
                            DataLen = Fix(DMX_Lenth / 3) * 3
                        Else
                            DataLen = Fix(DMX_Lenth / 3) * 3
                            FrLen = DataLen
                        End If
                    End If
                    'Startcode einfügen und Offset 0=>3 usw.

                    FrameBuffer(0) = &HC9
                    FrameBuffer(1) = &HDA

                    ' The length is FrLen, high byte first, including any padding.
                    DMXLengthH = FrLen >> 8
                    DMXLengthL = FrLen And 255

                    FrameBuffer(2) = DMXLengthH
                    FrameBuffer(3) = DMXLengthL

                    ByteCounter = 4
                    For x = 1 To DataLen - 2 Step 3
                        rb = data(CFrame, x)
                        gb = data(CFrame, x + 1)
                        bb = data(CFrame, x + 2)

                        ' Places the source colours in the order named by CBRGB. A text that
                        ' matches none of the six cases writes nothing to these three bytes.
                        Select Case CBRGB.Text
                            Case "RGB"
                                FrameBuffer(ByteCounter) = rb
                                FrameBuffer(ByteCounter + 1) = gb
                                FrameBuffer(ByteCounter + 2) = bb
                            Case "RBG"
                                FrameBuffer(ByteCounter + 0) = rb
                                FrameBuffer(ByteCounter + 1) = bb
                                FrameBuffer(ByteCounter + 2) = gb
                            Case "GRB"
                                FrameBuffer(ByteCounter + 0) = gb
                                FrameBuffer(ByteCounter + 1) = rb
                                FrameBuffer(ByteCounter + 2) = bb
                            Case "GBR"
                                FrameBuffer(ByteCounter + 0) = gb
                                FrameBuffer(ByteCounter + 1) = bb
                                FrameBuffer(ByteCounter + 2) = rb
                            Case "BRG"
                                FrameBuffer(ByteCounter + 0) = bb
                                FrameBuffer(ByteCounter + 1) = rb
                                FrameBuffer(ByteCounter + 2) = gb
                            Case "BGR"
                                FrameBuffer(ByteCounter + 0) = bb
                                FrameBuffer(ByteCounter + 1) = gb
                                FrameBuffer(ByteCounter + 2) = rb
                        End Select


                        ' The minimum is taken over rb, gb and bb, so it is the same whatever
                        ' order was chosen; the white byte always goes fourth.
                        If CBSmart.Checked Then
                            minValue = rb
                            If gb < minValue Then minValue = gb
                            If bb < minValue Then minValue = bb

                            FrameBuffer(ByteCounter + 0) = FrameBuffer(ByteCounter + 0) - minValue
                            FrameBuffer(ByteCounter + 1) = FrameBuffer(ByteCounter + 1) - minValue
                            FrameBuffer(ByteCounter + 2) = FrameBuffer(ByteCounter + 2) - minValue
                            FrameBuffer(ByteCounter + 3) = minValue

                            If CbGammaOut.Checked Then
                                FrameBuffer(ByteCounter + 0) = Gamma(FrameBuffer(ByteCounter + 0), HSBGammaOut.Value)
                                FrameBuffer(ByteCounter + 1) = Gamma(FrameBuffer(ByteCounter + 1), HSBGammaOut.Value)
                                FrameBuffer(ByteCounter + 2) = Gamma(FrameBuffer(ByteCounter + 2), HSBGammaOut.Value)
                                FrameBuffer(ByteCounter + 3) = Gamma(FrameBuffer(ByteCounter + 3), HSBGammaOut.Value)
                            End If

                            ByteCounter = ByteCounter + 4
                        Else
                            If CbGammaOut.Checked Then
                                FrameBuffer(ByteCounter + 0) = Gamma(FrameBuffer(ByteCounter + 0), HSBGammaOut.Value)
                                FrameBuffer(ByteCounter + 1) = Gamma(FrameBuffer(ByteCounter + 1), HSBGammaOut.Value)
                                FrameBuffer(ByteCounter + 2) = Gamma(FrameBuffer(ByteCounter + 2), HSBGammaOut.Value)
                            End If

                            ByteCounter = ByteCounter + 3
                        End If
                    Next

                    If CBSmart.Checked Then
                        ' Applies the same remainder test as for FrLen, this time to the payload
                        ' just built, so the zero bytes added make the payload as long as the
                        ' length in the header.
                        If Fix((ByteCounter - 4) / 0.3 - Fix((ByteCounter - 4) / 3) * 10) = 3 Then
                            FrameBuffer(ByteCounter) = 0
                            FrameBuffer(ByteCounter + 1) = 0
                            ByteCounter = ByteCounter + 2
                        End If
                        If Fix((ByteCounter - 4) / 0.3 - Fix((ByteCounter - 4) / 3) * 10) = 6 Then
                            FrameBuffer(ByteCounter) = 0
                            ByteCounter = ByteCounter + 1
                        End If
                    End If
                    ' The stop byte ends the record, and ByteCounter then equals the number of
                    ' bytes to write.
                    FrameBuffer(ByteCounter) = &H36
                    ByteCounter = ByteCounter + 1
                    Try
                        SerialPort1.Write(FrameBuffer, 0, ByteCounter)
                    Catch ex As Exception
                        ' A port that fails (unplugged, say) ends sending as Stop does.
                        CondStop = True
                    End Try

                    ' Leaves the range at once; the outer Do also ends because CondStop stays set
                    ' until after the port is closed.
                    If CondStop Then Exit For

                    TBAktFrame.Text = CFrame
                    ' Waits five milliseconds between frames, on top of write and display time.
                    Wait(5)
                Next
            Loop Until CondStop = True
            SerialPort1.Close()
        End If
        CondStop = False
        BtnStartSend.Enabled = True
        BtnStopSend.Enabled = False
    End Sub

    Private Sub BtnStopSend_Click(sender As System.Object, e As System.EventArgs) Handles BtnStopSend.Click
        ' Only sets the flag; the send loop notices it after writing the current frame.
        CondStop = True
    End Sub

    ''' <summary>
    ''' Repeatedly plays across the loop seam, so the jump from the stop frame back to the start
    ''' frame can be judged. It plays the last StVal frames up to the stop frame, beeps, then plays
    ''' from the start frame. StVal is 30, or half the range when the range spans fewer than 30
    ''' frames.
    ''' </summary>
    Private Sub PbPlayoverCut_Click(sender As System.Object, e As System.EventArgs) Handles PbPlayoverCut.Click
        Dim VStart As UInteger
        Dim VStop As UInteger
        Dim StVal As UInteger
        Dim CFrame As UInteger

        PbPlayoverCut.Capture = False
        PbStop.Visible = True


        ' Example: start 1 and stop 200 play 170 to 200, then 1 to 31. Start 1 and stop 21 give
        ' StVal 10 and play 11 to 21, then 1 to 11.
        If CDbl(TBStop.Text) - CDbl(TBStart.Text) < 30 Then
            StVal = (CDbl(TBStop.Text) - CDbl(TBStart.Text)) / 2
        Else
            StVal = 30
        End If
        VStart = CDbl(TBStop.Text) - StVal
        VStop = CDbl(TBStart.Text) + StVal


        Do
            For CFrame = VStart To TBStop.Text
                TBAktFrame.Text = CFrame
                Wait(20)
                ' A stop during the first part still beeps and shows one frame of the second part
                ' before the loop ends.
                If CondStop = True Then Exit For
            Next

            Beep()

            For CFrame = TBStart.Text To VStop
                TBAktFrame.Text = CFrame
                Wait(20)
                If CondStop = True Then Exit For
            Next


        Loop Until CondStop = True

        CondStop = False
    End Sub

    Private Sub TBLeds_TextChanged(sender As System.Object, e As System.EventArgs) Handles TBLeds.TextChanged
        If TBAktFrame.Text <> "" Then
            ' Redraws so the washed-out cells follow the typed LED limit.
            DrawData(TBAktFrame.Text)
        End If
    End Sub

    Private Sub CBLeds_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBLeds.CheckedChanged
        If TBAktFrame.Text <> "" Then
            DrawData(TBAktFrame.Text)
        End If
    End Sub

    Private Sub AnzSpalten_Leave(sender As System.Object, e As System.EventArgs) Handles AnzSpalten.Leave
        ' Clamps the column count to between 8 and 64; the lower bound applies only once a frame
        ' is shown.
        If CDbl(AnzSpalten.Text) < 8 And TBAktFrame.Text <> "" Then AnzSpalten.Text = 8
        If CDbl(AnzSpalten.Text) > 64 Then AnzSpalten.Text = 64
        If TBAktFrame.Text <> "" Then
            DrawData(AktFrame)
            Me.Update()
        End If
    End Sub


    Private Sub BtnOFD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOFD.Click
        ' Sets the source path and proposes a destination with the same name and a .TP2 extension.
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            SrcFile.Text = ofd.FileName
            Dim iCharPosition As UShort = Len(ofd.FileName)
            ' Walks back from the last character to the last '.' of the file's own name, so
            ' "show.pcap" becomes "show.TP2"; a name without one, "show", gets ".TP2" added.
            While True
                iCharPosition = iCharPosition - 1
                If Mid(ofd.FileName, iCharPosition, 1) = "." Then
                    Exit While
                End If
                If Mid(ofd.FileName, iCharPosition, 1) = IO.Path.DirectorySeparatorChar Then
                    iCharPosition = Len(ofd.FileName) + 1
                    Exit While
                End If
            End While
            DestFilename = Mid(ofd.FileName, 1, iCharPosition - 1) & ".TP2"
            DstFile.Text = DestFilename
        End If
    End Sub

    ''' <summary>
    ''' Reads a TP2 file of RGB records, each made of start bytes, a two-byte length, that many data
    ''' bytes and a stop byte. The first pass counts records that end in the stop byte, and the
    ''' second copies their triplets into data.
    ''' </summary>
    Private Sub BtnReadTP2RGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadTP2RGB.Click
        Dim fs As New System.IO.FileStream(ofd.FileName, IO.FileMode.Open, IO.FileAccess.Read, System.IO.FileShare.Read)
        Dim x As UShort
        Dim d As UShort
        BytesToRead = fs.Length
        FsBalken.Maximum = BytesToRead
        FsBalken.Visible = True
        ReDim Buffer(0 To BytesToRead)
        fs.Read(Buffer, 0, BytesToRead)
        fs.Close()

        SeekArray(1) = &HC9        ' TP2 Startcode
        SeekArray(2) = &HDA        ' TP2 Startcode
        SeekArray(3) = &H36        ' TP2 Stopcode

        ReadPos = 0
        ' Counting starts at 1, so AnzFrames ends one past the last record.
        AnzFrames = 1
        Do While ReadPos < BytesToRead
            Do While (Buffer(ReadPos) <> SeekArray(1)) And ReadPos < BytesToRead - 1            'A s u c h e   n a c h   S t a r t c o d e
                ReadPos = ReadPos + 1
            Loop
            ReadPos = ReadPos + 1

            ' Requires the second start byte and room for both length bytes; otherwise the search
            ' goes on from here.
            If Buffer(ReadPos) = SeekArray(2) And ReadPos + 2 < BytesToRead Then
                ReadPos = ReadPos + 1
                DMXLengthH = Buffer(ReadPos)  'Länge des Frames
                DMXLengthL = Buffer(ReadPos + 1)   'Länge des Frames
                DMX_Lenth = 256 * DMXLengthH + DMXLengthL
                ' From the high length byte, skipping 2 + DMX_Lenth bytes lands where the stop
                ' byte should be.
                ReadPos = ReadPos + (DMX_Lenth + 2)
                ' Only a record ending in the stop byte is counted; otherwise scanning continues
                ' after the length it claimed.
                If ReadPos < BytesToRead AndAlso (Buffer(ReadPos) = SeekArray(3)) Then
                    ReadPos = ReadPos + 1 'Adresse des ersten Bytes nach diesem Frame

                    AnzFrames = AnzFrames + 1
                    FrameCount.Text = AnzFrames

                End If
            End If
        Loop

        LDMXLenth.Text = DMX_Lenth

        ' The width comes from the last header parsed in the first pass.
        ReDim data(0 To AnzFrames, 0 To DMX_Lenth)

        ReadPos = 0
        AnzFrames = 1
        Do While ReadPos < BytesToRead
            Do While Buffer(ReadPos) <> SeekArray(1) And ReadPos < BytesToRead - 1            'A s u c h e   n a c h   S t a r t c o d e
                ReadPos = ReadPos + 1
            Loop
            ReadPos = ReadPos + 1

            If Buffer(ReadPos) = SeekArray(2) And ReadPos + 2 < BytesToRead Then
                ReadPos = ReadPos + 1
                DMXLengthH = Buffer(ReadPos)  'Länge des Frames
                DMXLengthL = Buffer(ReadPos + 1)   'Länge des Frames
                DMX_Lenth = 256 * DMXLengthH + DMXLengthL
                ReadPos = ReadPos + 2

                'Startcode entfernen
                x = 1
                For d = 1 To DMX_Lenth - 2 Step 3
                    ' Stops copying within three bytes of the end of the file, so a cut-off last
                    ' record keeps only its whole triplets.
                    If ReadPos + 2 >= BytesToRead Then Exit For
                    data(AnzFrames, x) = Buffer(ReadPos)
                    data(AnzFrames, x + 1) = Buffer(ReadPos + 1)
                    data(AnzFrames, x + 2) = Buffer(ReadPos + 2)
                    ReadPos = ReadPos + 3
                    x = x + 3
                Next

                ' A record without its stop byte is still copied, but AnzFrames does not advance,
                ' so the next record overwrites the same row.
                If Buffer(ReadPos) = SeekArray(3) Then
                    ReadPos = ReadPos + 1
                    AnzFrames = AnzFrames + 1
                    FrameCount.Text = AnzFrames - 1
                    Me.Update()
                    FsBalken.Value = ReadPos
                End If
            End If
            LDMXLenth.Text = DMX_Lenth
            Me.Update()
            FsBalken.Value = ReadPos
        Loop

        TBStart.Text = 1
        TBStop.Text = AnzFrames - 1
        HSB1.Maximum = AnzFrames - 1
        If HSB1.Maximum < 20 Then HSB1.LargeChange = 1 Else HSB1.LargeChange = 1

        HSB1.Value = 1
        TBAktFrame.Text = 1
        AktFrame = 1
        DrawData(1)
        Beep()
        FsBalken.Visible = False
        PbPlay.Visible = True
        PbPlayoverCut.Visible = True
        BtnWrite.Enabled = True
        Me.Update()
    End Sub

    ''' <summary>
    ''' Uses the same two-pass scan as the RGB reader, but each record holds four bytes per pixel.
    ''' The second pass folds the fourth byte back into the colours, so data ends up with three
    ''' bytes per pixel.
    ''' </summary>
    Private Sub BtnReadTP2RGBW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReadTP2RGBW.Click
        Dim fs As New System.IO.FileStream(ofd.FileName, IO.FileMode.Open, IO.FileAccess.Read, System.IO.FileShare.Read)
        Dim x As UShort
        Dim d As UShort
        BytesToRead = fs.Length
        FsBalken.Maximum = BytesToRead
        FsBalken.Visible = True
        ReDim Buffer(0 To BytesToRead)
        fs.Read(Buffer, 0, BytesToRead)
        fs.Close()

        SeekArray(1) = &HC9        ' TP2 Startcode
        SeekArray(2) = &HDA        ' TP2 Startcode
        SeekArray(3) = &H36        ' TP2 Stopcode

        ReadPos = 0
        AnzFrames = 1
        Do While ReadPos < BytesToRead
            Do While (Buffer(ReadPos) <> SeekArray(1)) And ReadPos < BytesToRead - 1            'A s u c h e   n a c h   S t a r t c o d e
                ReadPos = ReadPos + 1
            Loop
            ReadPos = ReadPos + 1

            If Buffer(ReadPos) = SeekArray(2) And ReadPos + 2 < BytesToRead Then
                ReadPos = ReadPos + 1
                DMXLengthH = Buffer(ReadPos)  'Länge des Frames
                DMXLengthL = Buffer(ReadPos + 1)   'Länge des Frames
                DMX_Lenth = 256 * DMXLengthH + DMXLengthL
                ReadPos = ReadPos + (DMX_Lenth + 2)
                If ReadPos < BytesToRead AndAlso (Buffer(ReadPos) = SeekArray(3)) Then
                    ReadPos = ReadPos + 1 'Adresse des ersten Bytes nach diesem Frame

                    AnzFrames = AnzFrames + 1
                    FrameCount.Text = AnzFrames
                    Me.Update()
                    FsBalken.Value = ReadPos
                End If
            End If
        Loop

        LDMXLenth.Text = DMX_Lenth
        Me.Update()

        ' Columns are sized to the four-byte length, which is more than the three-byte rows use.
        ReDim data(0 To AnzFrames, 0 To DMX_Lenth)

        ReadPos = 0
        AnzFrames = 1
        Do While ReadPos < BytesToRead
            Do While Buffer(ReadPos) <> SeekArray(1) And ReadPos < BytesToRead - 1            'A s u c h e   n a c h   S t a r t c o d e
                ReadPos = ReadPos + 1
            Loop
            ReadPos = ReadPos + 1

            If Buffer(ReadPos) = SeekArray(2) And ReadPos + 2 < BytesToRead Then
                ReadPos = ReadPos + 1
                DMXLengthH = Buffer(ReadPos)  'Länge des Frames
                DMXLengthL = Buffer(ReadPos + 1)   'Länge des Frames
                DMX_Lenth = 256 * DMXLengthH + DMXLengthL
                ReadPos = ReadPos + 2

                'Startcode entfernen
                x = 1
                'Add W to RGB
                For d = 1 To DMX_Lenth - 3 Step 4
                    ' Copies whole four-byte groups only: a length of 240 gives 60 pixels, stored
                    ' at columns 1 to 180.
                    If ReadPos + 3 >= BytesToRead Then Exit For
                    ' Adds white back onto each colour, the reverse of the Smart RGBW split:
                    ' (100,50,0,100) gives (200,150,100). A sum above 255 stays at 255.
                    data(AnzFrames, x) = Math.Min(255, CInt(Buffer(ReadPos)) + Buffer(ReadPos + 3))
                    data(AnzFrames, x + 1) = Math.Min(255, CInt(Buffer(ReadPos + 1)) + Buffer(ReadPos + 3))
                    data(AnzFrames, x + 2) = Math.Min(255, CInt(Buffer(ReadPos + 2)) + Buffer(ReadPos + 3))
                    ReadPos = ReadPos + 3 + 1
                    x = x + 3
                Next

                If Buffer(ReadPos) = SeekArray(3) Then
                    ReadPos = ReadPos + 1
                    AnzFrames = AnzFrames + 1
                    FrameCount.Text = AnzFrames - 1
                    Me.Update()
                    FsBalken.Value = ReadPos
                End If
            End If
            ' Shows the RGB width: 240 channels of RGBW show as 180.
            LDMXLenth.Text = DMX_Lenth / 4 * 3
            Me.Update()
            FsBalken.Value = ReadPos
        Loop
        ' From here on DMX_Lenth holds the RGB width, which drawing, writing and sending all use
        ' as the row width.
        DMX_Lenth = DMX_Lenth / 4 * 3
        TBStart.Text = 1
        TBStop.Text = AnzFrames - 1
        HSB1.Maximum = AnzFrames - 1
        If HSB1.Maximum < 20 Then HSB1.LargeChange = 1 Else HSB1.LargeChange = 1

        HSB1.Value = 1
        TBAktFrame.Text = 1
        DrawData(1)
        Beep()
        FsBalken.Visible = False
        PbPlay.Visible = True
        PbPlayoverCut.Visible = True
        BtnWrite.Enabled = True
        Me.Update()
    End Sub

    Private Sub SrcFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrcFile.TextChanged
        ' Tests the dialog's CheckFileExists setting rather than the path in the box, then enables
        ' all three readers.
        If ofd.CheckFileExists Then
            BtnReadAn.Enabled = True
            BtnReadTP2RGB.Enabled = True
            BtnReadTP2RGBW.Enabled = True

        End If
    End Sub

    Private Sub HSBGamma_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSBGamma.Scroll
        ' The slider holds ten times the gamma, so 22 shows as 2.2. The output slider follows it
        ' while output gamma is off.
        LGamma.Text = HSBGamma.Value / 10
        If CbGammaOut.Checked = False Then
            HSBGammaOut.Value = HSBGamma.Value
        End If
        If CBGamma.Checked = True Then DrawData(AktFrame)
    End Sub


    Private Sub HSBGammaOut_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSBGammaOut.Scroll
        LGammaOut.Text = HSBGammaOut.Value / 10
    End Sub

    Private Sub HSBGammaOut_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HSBGammaOut.ValueChanged
        ' Also catches changes made from HSBGamma_Scroll, since setting Value in code does not
        ' raise Scroll on this bar.
        LGammaOut.Text = HSBGammaOut.Value / 10
    End Sub

    ''' <summary>
    ''' Applies the curve (Input/255)^(GammaValue/10) and scales back to 0..255, rounding on the
    ''' conversion to Byte. For example, 128 at 22 gives about 0.22 × 255, so 56. Any positive value
    ''' maps 0 and 255 to themselves; a value of 0 makes the exponent 0 and maps every input to 255.
    ''' </summary>
    Private Function Gamma(ByVal Input As Byte, ByVal GammaValue As Byte) As Byte
        Return (Input / 255) ^ (GammaValue / 10) * 255
    End Function

    Private Sub CBGamma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBGamma.CheckedChanged
        ' CheckState converts to True when checked, enabling the slider and its label.
        HSBGamma.Enabled = CBGamma.CheckState
        LGamma.Enabled = CBGamma.CheckState
        DrawData(AktFrame)
    End Sub

    Private Sub CbGammaOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbGammaOut.CheckedChanged
        HSBGammaOut.Enabled = CbGammaOut.CheckState
        LGammaOut.Enabled = CbGammaOut.CheckState
    End Sub

    Private Sub CbSnakeMode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbSnakeMode.CheckedChanged
        ' Snake layout changes cell positions, so the frame is redrawn.
        DrawData(AktFrame)
    End Sub

    Private Sub CbStartRight_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CbStartRight.CheckedChanged
        DrawData(AktFrame)
    End Sub

    Private Sub PBActCom_Click(sender As System.Object, e As System.EventArgs) Handles PBActCom.Click
        ' Refreshes the port list, for example after a device is plugged in.
        GetSerialPortNames()
    End Sub
End Class
