Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Closes the forms that a test opened.</summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Sub Dispose() Implements IDisposable.Dispose
        For Each o In Application.OpenForms.Cast(Of Form).ToList()
            o.Dispose()
        Next
    End Sub
End Class

''' <summary>
''' Drives Form1 as a user does, and makes the files that it reads.
''' </summary>
Module Support
    ''' <summary>A shown Form1, as the program opens it.</summary>
    Function Shown() As Form1
        Dim f As New Form1()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Raises an event of a control (Click, Leave, Scroll) as a mouse or the keyboard does.</summary>
    Sub Raise(c As Control, name As String, Optional e As EventArgs = Nothing)
        c.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Clicks the middle of a control with the X server's pointer (xdotool), as a user does.</summary>
    Sub Pointer(c As Control)
        Dim at = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
        Process.Start("xdotool", $"mousemove {at.X} {at.Y} click 1").WaitForExit()
    End Sub

    ''' <summary>Calls act after ms, while a handler of the form waits for it.</summary>
    Sub After(ms As Integer, act As Action)
        Dim t As New Timer With {.Interval = ms}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               act()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Runs act; each modal box that opens meanwhile is answered with the button named. Returns what
    ''' the message boxes said.
    ''' </summary>
    Function Answering(button As String, act As Action) As List(Of String)
        Dim said As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal).ToList()
                                   Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If text IsNot Nothing Then said.Add(text.GetValue(box))
                                   box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return said
    End Function

    ''' <summary>Chooses the file as the folder icon does, then reads it with the button given.</summary>
    Sub Read(f As Form1, path As String, button As Button)
        f.ofd.FileName = path
        f.SrcFile.Text = path
        button.PerformClick()
    End Sub

    ''' <summary>Reads frames of RGB pixels as a TP2 file, through Read TP2 RGB File.</summary>
    Function Loaded(ParamArray frames As Byte()()) As Form1
        Dim f = Shown()
        Read(f, TempFile("show.TP2", Tpm2(frames)), f.BtnReadTP2RGB)
        Return f
    End Function

    ''' <summary>The colour on screen in the middle of a field of the frame view (column and row from 1).</summary>
    Function Field(f As Form1, column As Integer, row As Integer) As Color
        Application.DoEvents()
        Using shot As New Bitmap(1, 1)
            Using g = Graphics.FromImage(shot)
                g.CopyFromScreen(f.PointToScreen(New Point(column * 21 + 10, row * 21 + 290)), Point.Empty, New Size(1, 1))
            End Using
            Return Color.FromArgb(255, shot.GetPixel(0, 0))
        End Using
    End Function

    Function TempFile(name As String, Optional content As Byte() = Nothing) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "atce-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, name)
        If content IsNot Nothing Then IO.File.WriteAllBytes(file, content)
        Return file
    End Function

    ''' <summary>TPM2 frames: C9 DA, length high, length low, payload, 36.</summary>
    Function Tpm2(ParamArray payloads As Byte()()) As Byte()
        Dim o As New List(Of Byte)
        For Each p In payloads
            o.AddRange({&HC9, &HDA, CByte(p.Length >> 8), CByte(p.Length And 255)})
            o.AddRange(p)
            o.Add(&H36)
        Next
        Return o.ToArray()
    End Function

    ''' <summary>
    ''' A capture of ArtDmx packets: a pcap file header, then each packet behind a record header and
    ''' Ethernet, IP and UDP headers (left zero: the reader skips them).
    ''' </summary>
    Function ArtnetDump(ParamArray channels As Byte()()) As Byte()
        Dim o As New List(Of Byte)(New Byte(23) {})
        For Each dmx In channels
            o.AddRange(New Byte(16 + 42 - 1) {})
            o.AddRange(Text.Encoding.ASCII.GetBytes("Art-Net"))
            o.AddRange({0, &H0, &H50, 0, 14, 0, 0, 0, 0, CByte(dmx.Length >> 8), CByte(dmx.Length And 255)})
            o.AddRange(dmx)
        Next
        Return o.ToArray()
    End Function

    ''' <summary>n bytes, each made by fill from its index.</summary>
    Function Bytes(n As Integer, fill As Func(Of Integer, Integer)) As Byte()
        Return Enumerable.Range(0, n).Select(Function(i) CByte(fill(i))).ToArray()
    End Function
End Module
