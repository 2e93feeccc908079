<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BtnReadTP2RGB = New System.Windows.Forms.Button()
        Me.BtnReadTP2RGBW = New System.Windows.Forms.Button()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.SrcFile = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DstFile = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FrameCount = New System.Windows.Forms.Label()
        Me.BtnReadAn = New System.Windows.Forms.Button()
        Me.CBSmart = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AnzSpalten = New System.Windows.Forms.TextBox()
        Me.FsBalken = New System.Windows.Forms.ProgressBar()
        Me.TBLeds = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CBLeds = New System.Windows.Forms.CheckBox()
        Me.BtnWrite = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LDMXLenth = New System.Windows.Forms.Label()
        Me.BtnFirstFrame = New System.Windows.Forms.Button()
        Me.BtnLastFrame = New System.Windows.Forms.Button()
        Me.TBAktFrame = New System.Windows.Forms.TextBox()
        Me.BtnSetStart = New System.Windows.Forms.Button()
        Me.BtnSetStop = New System.Windows.Forms.Button()
        Me.TBStart = New System.Windows.Forms.TextBox()
        Me.TBStop = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HSB1 = New System.Windows.Forms.HScrollBar()
        Me.CBComPorts = New System.Windows.Forms.ComboBox()
        Me.BtnStartSend = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.BtnStopSend = New System.Windows.Forms.Button()
        Me.HSBGamma = New System.Windows.Forms.HScrollBar()
        Me.LGamma = New System.Windows.Forms.Label()
        Me.CBGamma = New System.Windows.Forms.CheckBox()
        Me.CbGammaOut = New System.Windows.Forms.CheckBox()
        Me.HSBGammaOut = New System.Windows.Forms.HScrollBar()
        Me.LGammaOut = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CbSnakeMode = New System.Windows.Forms.CheckBox()
        Me.CbStartRight = New System.Windows.Forms.CheckBox()
        Me.PbPlayoverCut = New System.Windows.Forms.PictureBox()
        Me.PbStop = New System.Windows.Forms.PictureBox()
        Me.PbPlay = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CBBaud = New System.Windows.Forms.ComboBox()
        Me.PBActCom = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnOFD = New System.Windows.Forms.Button()
        Me.CBRGB = New System.Windows.Forms.ComboBox()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPlayoverCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PBActCom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnReadTP2RGB
        '
        Me.BtnReadTP2RGB.Enabled = False
        Me.BtnReadTP2RGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReadTP2RGB.Location = New System.Drawing.Point(869, 64)
        Me.BtnReadTP2RGB.Name = "BtnReadTP2RGB"
        Me.BtnReadTP2RGB.Size = New System.Drawing.Size(222, 46)
        Me.BtnReadTP2RGB.TabIndex = 5
        Me.BtnReadTP2RGB.Text = "Read TP2 RGB File"
        Me.ToolTip1.SetToolTip(Me.BtnReadTP2RGB, "Einlesen einer TP2 Datei mit RGB-Werten")
        Me.BtnReadTP2RGB.UseVisualStyleBackColor = True
        '
        'BtnReadTP2RGBW
        '
        Me.BtnReadTP2RGBW.Enabled = False
        Me.BtnReadTP2RGBW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReadTP2RGBW.Location = New System.Drawing.Point(869, 116)
        Me.BtnReadTP2RGBW.Name = "BtnReadTP2RGBW"
        Me.BtnReadTP2RGBW.Size = New System.Drawing.Size(222, 46)
        Me.BtnReadTP2RGBW.TabIndex = 6
        Me.BtnReadTP2RGBW.Text = "Read TP2 RGBW File"
        Me.ToolTip1.SetToolTip(Me.BtnReadTP2RGBW, "Einlesen einer TP2 Datei mit RGBW-Werten")
        Me.BtnReadTP2RGBW.UseVisualStyleBackColor = True
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'SrcFile
        '
        Me.SrcFile.Font = New System.Drawing.Font("Arial Narrow", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcFile.Location = New System.Drawing.Point(177, 12)
        Me.SrcFile.Name = "SrcFile"
        Me.SrcFile.Size = New System.Drawing.Size(645, 38)
        Me.SrcFile.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.SrcFile, "Dateiname der zu lesenden Datei Auswahl mit dem ICON rechts ->")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(49, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(117, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Source File:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(151, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Destination File:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DstFile
        '
        Me.DstFile.Font = New System.Drawing.Font("Arial Narrow", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DstFile.Location = New System.Drawing.Point(177, 64)
        Me.DstFile.Name = "DstFile"
        Me.DstFile.Size = New System.Drawing.Size(686, 38)
        Me.DstFile.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DstFile, "Dateiname der Datei die geschrieben werden soll")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(573, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 29)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Anzahl Frames:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrameCount
        '
        Me.FrameCount.AutoSize = True
        Me.FrameCount.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameCount.Location = New System.Drawing.Point(729, 145)
        Me.FrameCount.Name = "FrameCount"
        Me.FrameCount.Size = New System.Drawing.Size(24, 29)
        Me.FrameCount.TabIndex = 8
        Me.FrameCount.Text = "0"
        '
        'BtnReadAn
        '
        Me.BtnReadAn.Enabled = False
        Me.BtnReadAn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReadAn.Location = New System.Drawing.Point(869, 12)
        Me.BtnReadAn.Name = "BtnReadAn"
        Me.BtnReadAn.Size = New System.Drawing.Size(222, 46)
        Me.BtnReadAn.TabIndex = 4
        Me.BtnReadAn.Text = "Read Artnet Dump"
        Me.ToolTip1.SetToolTip(Me.BtnReadAn, "Einlesen einer Datei im Format ArtNet-Dump")
        Me.BtnReadAn.UseVisualStyleBackColor = True
        '
        'CBSmart
        '
        Me.CBSmart.AutoSize = True
        Me.CBSmart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBSmart.Location = New System.Drawing.Point(883, 225)
        Me.CBSmart.Name = "CBSmart"
        Me.CBSmart.Size = New System.Drawing.Size(134, 24)
        Me.CBSmart.TabIndex = 11
        Me.CBSmart.Text = "Smart RGBW"
        Me.ToolTip1.SetToolTip(Me.CBSmart, "Smart-RGBW Funktion für Live-Preview und Dateiausgabe An/Aus")
        Me.CBSmart.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Spalten"
        '
        'AnzSpalten
        '
        Me.AnzSpalten.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnzSpalten.Location = New System.Drawing.Point(89, 153)
        Me.AnzSpalten.Name = "AnzSpalten"
        Me.AnzSpalten.Size = New System.Drawing.Size(55, 30)
        Me.AnzSpalten.TabIndex = 10
        Me.AnzSpalten.Text = "35"
        Me.AnzSpalten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.AnzSpalten, "Anzahl der Spalten für die Bildschirmvorschau")
        '
        'FsBalken
        '
        Me.FsBalken.Location = New System.Drawing.Point(178, 108)
        Me.FsBalken.Name = "FsBalken"
        Me.FsBalken.Size = New System.Drawing.Size(685, 14)
        Me.FsBalken.TabIndex = 15
        Me.FsBalken.Visible = False
        '
        'TBLeds
        '
        Me.TBLeds.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBLeds.Location = New System.Drawing.Point(89, 123)
        Me.TBLeds.Name = "TBLeds"
        Me.TBLeds.Size = New System.Drawing.Size(55, 30)
        Me.TBLeds.TabIndex = 8
        Me.TBLeds.Text = "60"
        Me.TBLeds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBLeds, "Anzahl der LEDs die für Preview und Dateiausgabe verwendet wird")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(31, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 20)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "LEDs"
        '
        'CBLeds
        '
        Me.CBLeds.AutoSize = True
        Me.CBLeds.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBLeds.Location = New System.Drawing.Point(150, 128)
        Me.CBLeds.Name = "CBLeds"
        Me.CBLeds.Size = New System.Drawing.Size(204, 24)
        Me.CBLeds.TabIndex = 9
        Me.CBLeds.Text = "LED Anzahl begrenzen"
        Me.ToolTip1.SetToolTip(Me.CBLeds, "Schaltet die LED-Befrenzung ein")
        Me.CBLeds.UseVisualStyleBackColor = True
        '
        'BtnWrite
        '
        Me.BtnWrite.Enabled = False
        Me.BtnWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnWrite.Location = New System.Drawing.Point(869, 168)
        Me.BtnWrite.Name = "BtnWrite"
        Me.BtnWrite.Size = New System.Drawing.Size(222, 46)
        Me.BtnWrite.TabIndex = 7
        Me.BtnWrite.Text = "Write TP2 File"
        Me.ToolTip1.SetToolTip(Me.BtnWrite, "Schreiben einer TP2-Datei")
        Me.BtnWrite.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(401, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 29)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "DMX Lenth:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LDMXLenth
        '
        Me.LDMXLenth.AutoSize = True
        Me.LDMXLenth.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDMXLenth.Location = New System.Drawing.Point(514, 145)
        Me.LDMXLenth.Name = "LDMXLenth"
        Me.LDMXLenth.Size = New System.Drawing.Size(24, 29)
        Me.LDMXLenth.TabIndex = 21
        Me.LDMXLenth.Text = "0"
        '
        'BtnFirstFrame
        '
        Me.BtnFirstFrame.Location = New System.Drawing.Point(9, 261)
        Me.BtnFirstFrame.Name = "BtnFirstFrame"
        Me.BtnFirstFrame.Size = New System.Drawing.Size(30, 30)
        Me.BtnFirstFrame.TabIndex = 25
        Me.BtnFirstFrame.Text = "|<"
        Me.BtnFirstFrame.UseVisualStyleBackColor = True
        '
        'BtnLastFrame
        '
        Me.BtnLastFrame.Location = New System.Drawing.Point(837, 261)
        Me.BtnLastFrame.Name = "BtnLastFrame"
        Me.BtnLastFrame.Size = New System.Drawing.Size(30, 30)
        Me.BtnLastFrame.TabIndex = 26
        Me.BtnLastFrame.Text = ">|"
        Me.BtnLastFrame.UseVisualStyleBackColor = True
        '
        'TBAktFrame
        '
        Me.TBAktFrame.Font = New System.Drawing.Font("Arial Narrow", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBAktFrame.Location = New System.Drawing.Point(357, 217)
        Me.TBAktFrame.Name = "TBAktFrame"
        Me.TBAktFrame.Size = New System.Drawing.Size(86, 38)
        Me.TBAktFrame.TabIndex = 14
        Me.TBAktFrame.Text = "1"
        Me.TBAktFrame.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBAktFrame, "zeigt die Nummer des gerade angezeigten Frames")
        '
        'BtnSetStart
        '
        Me.BtnSetStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetStart.Location = New System.Drawing.Point(12, 225)
        Me.BtnSetStart.Name = "BtnSetStart"
        Me.BtnSetStart.Size = New System.Drawing.Size(130, 30)
        Me.BtnSetStart.TabIndex = 12
        Me.BtnSetStart.Text = "Set Startframe"
        Me.ToolTip1.SetToolTip(Me.BtnSetStart, "Setzt den Startframe auf den gerade aktuellen Frame")
        Me.BtnSetStart.UseVisualStyleBackColor = True
        '
        'BtnSetStop
        '
        Me.BtnSetStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetStop.Location = New System.Drawing.Point(737, 225)
        Me.BtnSetStop.Name = "BtnSetStop"
        Me.BtnSetStop.Size = New System.Drawing.Size(130, 30)
        Me.BtnSetStop.TabIndex = 16
        Me.BtnSetStop.Text = "Set Stopframe"
        Me.ToolTip1.SetToolTip(Me.BtnSetStop, "Setzt den Stopframe auf den gerade aktuellen Frame")
        Me.BtnSetStop.UseVisualStyleBackColor = True
        '
        'TBStart
        '
        Me.TBStart.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBStart.Location = New System.Drawing.Point(148, 225)
        Me.TBStart.Name = "TBStart"
        Me.TBStart.Size = New System.Drawing.Size(86, 30)
        Me.TBStart.TabIndex = 13
        Me.TBStart.Text = "1"
        Me.TBStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBStart, "Nummer des Startframes")
        '
        'TBStop
        '
        Me.TBStop.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBStop.Location = New System.Drawing.Point(645, 225)
        Me.TBStop.Name = "TBStop"
        Me.TBStop.Size = New System.Drawing.Size(86, 30)
        Me.TBStop.TabIndex = 15
        Me.TBStop.Text = "100"
        Me.TBStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TBStop, "Nummer des Stopframes")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'HSB1
        '
        Me.HSB1.LargeChange = 1
        Me.HSB1.Location = New System.Drawing.Point(54, 261)
        Me.HSB1.Maximum = 9
        Me.HSB1.Minimum = 1
        Me.HSB1.Name = "HSB1"
        Me.HSB1.Size = New System.Drawing.Size(780, 30)
        Me.HSB1.TabIndex = 35
        Me.HSB1.Value = 1
        '
        'CBComPorts
        '
        Me.CBComPorts.FormattingEnabled = True
        Me.CBComPorts.Location = New System.Drawing.Point(41, 26)
        Me.CBComPorts.Name = "CBComPorts"
        Me.CBComPorts.Size = New System.Drawing.Size(76, 28)
        Me.CBComPorts.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.CBComPorts, "Auswahl des COM-Ports für Live-Preview")
        '
        'BtnStartSend
        '
        Me.BtnStartSend.Enabled = False
        Me.BtnStartSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStartSend.Location = New System.Drawing.Point(7, 70)
        Me.BtnStartSend.Name = "BtnStartSend"
        Me.BtnStartSend.Size = New System.Drawing.Size(90, 30)
        Me.BtnStartSend.TabIndex = 18
        Me.BtnStartSend.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.BtnStartSend, "Startet den Live-Preview über die ausgewählre Schnittstelle")
        Me.BtnStartSend.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.WriteBufferSize = 4096
        '
        'BtnStopSend
        '
        Me.BtnStopSend.Enabled = False
        Me.BtnStopSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStopSend.Location = New System.Drawing.Point(112, 70)
        Me.BtnStopSend.Name = "BtnStopSend"
        Me.BtnStopSend.Size = New System.Drawing.Size(90, 30)
        Me.BtnStopSend.TabIndex = 19
        Me.BtnStopSend.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.BtnStopSend, "Stoppt den Live-Preview")
        Me.BtnStopSend.UseVisualStyleBackColor = True
        '
        'HSBGamma
        '
        Me.HSBGamma.Enabled = False
        Me.HSBGamma.LargeChange = 1
        Me.HSBGamma.Location = New System.Drawing.Point(6, 56)
        Me.HSBGamma.Maximum = 30
        Me.HSBGamma.Minimum = 3
        Me.HSBGamma.Name = "HSBGamma"
        Me.HSBGamma.Size = New System.Drawing.Size(173, 21)
        Me.HSBGamma.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.HSBGamma, "Gammawert für Displayvorschau")
        Me.HSBGamma.Value = 10
        '
        'LGamma
        '
        Me.LGamma.AutoSize = True
        Me.LGamma.Enabled = False
        Me.LGamma.Font = New System.Drawing.Font("Arial Narrow", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGamma.Location = New System.Drawing.Point(182, 55)
        Me.LGamma.Name = "LGamma"
        Me.LGamma.Size = New System.Drawing.Size(18, 22)
        Me.LGamma.TabIndex = 47
        Me.LGamma.Text = "1"
        Me.LGamma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBGamma
        '
        Me.CBGamma.AutoSize = True
        Me.CBGamma.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBGamma.Location = New System.Drawing.Point(6, 29)
        Me.CBGamma.Name = "CBGamma"
        Me.CBGamma.Size = New System.Drawing.Size(87, 24)
        Me.CBGamma.TabIndex = 20
        Me.CBGamma.Text = "Display"
        Me.ToolTip1.SetToolTip(Me.CBGamma, "aktiviert die Gammakorrektur für die Bildschirmanzeige")
        Me.CBGamma.UseVisualStyleBackColor = True
        '
        'CbGammaOut
        '
        Me.CbGammaOut.AutoSize = True
        Me.CbGammaOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbGammaOut.Location = New System.Drawing.Point(6, 93)
        Me.CbGammaOut.Name = "CbGammaOut"
        Me.CbGammaOut.Size = New System.Drawing.Size(184, 24)
        Me.CbGammaOut.TabIndex = 22
        Me.CbGammaOut.Text = "Live-Prev. + Wr. File"
        Me.ToolTip1.SetToolTip(Me.CbGammaOut, "aktiviert die Gammakorrektur für die Live-Preview Ausgabe und die Write File Funk" & _
        "tion")
        Me.CbGammaOut.UseVisualStyleBackColor = True
        '
        'HSBGammaOut
        '
        Me.HSBGammaOut.Enabled = False
        Me.HSBGammaOut.LargeChange = 1
        Me.HSBGammaOut.Location = New System.Drawing.Point(6, 120)
        Me.HSBGammaOut.Maximum = 30
        Me.HSBGammaOut.Minimum = 3
        Me.HSBGammaOut.Name = "HSBGammaOut"
        Me.HSBGammaOut.Size = New System.Drawing.Size(173, 21)
        Me.HSBGammaOut.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.HSBGammaOut, "Gammawert für Live-Preview und Dateiausgabe")
        Me.HSBGammaOut.Value = 10
        '
        'LGammaOut
        '
        Me.LGammaOut.AutoSize = True
        Me.LGammaOut.Enabled = False
        Me.LGammaOut.Font = New System.Drawing.Font("Arial Narrow", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGammaOut.Location = New System.Drawing.Point(182, 119)
        Me.LGammaOut.Name = "LGammaOut"
        Me.LGammaOut.Size = New System.Drawing.Size(18, 22)
        Me.LGammaOut.TabIndex = 51
        Me.LGammaOut.Text = "1"
        Me.LGammaOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'CbSnakeMode
        '
        Me.CbSnakeMode.AutoSize = True
        Me.CbSnakeMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbSnakeMode.Location = New System.Drawing.Point(150, 159)
        Me.CbSnakeMode.Name = "CbSnakeMode"
        Me.CbSnakeMode.Size = New System.Drawing.Size(123, 24)
        Me.CbSnakeMode.TabIndex = 55
        Me.CbSnakeMode.Text = "Snake Mode"
        Me.ToolTip1.SetToolTip(Me.CbSnakeMode, "Smart-RGBW Funktion für Live-Preview und Dateiausgabe An/Aus")
        Me.CbSnakeMode.UseVisualStyleBackColor = True
        '
        'CbStartRight
        '
        Me.CbStartRight.AutoSize = True
        Me.CbStartRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.CbStartRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbStartRight.Location = New System.Drawing.Point(150, 182)
        Me.CbStartRight.Name = "CbStartRight"
        Me.CbStartRight.Size = New System.Drawing.Size(111, 24)
        Me.CbStartRight.TabIndex = 56
        Me.CbStartRight.Text = "Start Right"
        Me.ToolTip1.SetToolTip(Me.CbStartRight, "Smart-RGBW Funktion für Live-Preview und Dateiausgabe An/Aus")
        Me.CbStartRight.UseVisualStyleBackColor = True
        '
        'PbPlayoverCut
        '
        Me.PbPlayoverCut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbPlayoverCut.Image = My.Resources.Resources.Reload
        Me.PbPlayoverCut.Location = New System.Drawing.Point(503, 207)
        Me.PbPlayoverCut.Name = "PbPlayoverCut"
        Me.PbPlayoverCut.Size = New System.Drawing.Size(48, 48)
        Me.PbPlayoverCut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PbPlayoverCut.TabIndex = 40
        Me.PbPlayoverCut.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PbPlayoverCut, "Loopkontrolle: Startet eine Vorschau von kurz vor Stopframe bis kurz nach Startfr" & _
        "ame ")
        Me.PbPlayoverCut.Visible = False
        '
        'PbStop
        '
        Me.PbStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbStop.Image = My.Resources.Resources.TransportRelease
        Me.PbStop.Location = New System.Drawing.Point(557, 207)
        Me.PbStop.Name = "PbStop"
        Me.PbStop.Size = New System.Drawing.Size(48, 48)
        Me.PbStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PbStop.TabIndex = 34
        Me.PbStop.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PbStop, "Stoppt beide Vorschauen")
        Me.PbStop.Visible = False
        '
        'PbPlay
        '
        Me.PbPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PbPlay.Image = My.Resources.Resources.TransportPlay
        Me.PbPlay.Location = New System.Drawing.Point(449, 207)
        Me.PbPlay.Name = "PbPlay"
        Me.PbPlay.Size = New System.Drawing.Size(48, 48)
        Me.PbPlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PbPlay.TabIndex = 33
        Me.PbPlay.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PbPlay, "Startet eine Vorschau von Startframe bis Stopframe")
        Me.PbPlay.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.CBBaud)
        Me.GroupBox1.Controls.Add(Me.PBActCom)
        Me.GroupBox1.Controls.Add(Me.CBComPorts)
        Me.GroupBox1.Controls.Add(Me.BtnStartSend)
        Me.GroupBox1.Controls.Add(Me.BtnStopSend)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(883, 255)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 108)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Live-Preview"
        '
        'CBBaud
        '
        Me.CBBaud.FormattingEnabled = True
        Me.CBBaud.Items.AddRange(New Object() {"300", "600", "1200", "2400", "4800", "9600", "19200", "38400", "115200", "230400"})
        Me.CBBaud.Location = New System.Drawing.Point(123, 26)
        Me.CBBaud.Name = "CBBaud"
        Me.CBBaud.Size = New System.Drawing.Size(79, 28)
        Me.CBBaud.TabIndex = 58
        Me.CBBaud.Text = "115200"
        '
        'PBActCom
        '
        Me.PBActCom.BackgroundImage = My.Resources.Resources.Refresh
        Me.PBActCom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PBActCom.Location = New System.Drawing.Point(6, 26)
        Me.PBActCom.Name = "PBActCom"
        Me.PBActCom.Size = New System.Drawing.Size(28, 28)
        Me.PBActCom.TabIndex = 58
        Me.PBActCom.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.CBGamma)
        Me.GroupBox2.Controls.Add(Me.HSBGamma)
        Me.GroupBox2.Controls.Add(Me.LGammaOut)
        Me.GroupBox2.Controls.Add(Me.LGamma)
        Me.GroupBox2.Controls.Add(Me.HSBGammaOut)
        Me.GroupBox2.Controls.Add(Me.CbGammaOut)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(883, 369)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(206, 150)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Gammakorrektur"
        '
        'BtnOFD
        '
        Me.BtnOFD.BackgroundImage = My.Resources.Resources.FileOpen
        Me.BtnOFD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnOFD.Location = New System.Drawing.Point(828, 12)
        Me.BtnOFD.Name = "BtnOFD"
        Me.BtnOFD.Size = New System.Drawing.Size(35, 38)
        Me.BtnOFD.TabIndex = 2
        Me.BtnOFD.UseVisualStyleBackColor = True
        '
        'CBRGB
        '
        Me.CBRGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBRGB.FormattingEnabled = True
        Me.CBRGB.Items.AddRange(New Object() {"RGB", "RBG", "GRB", "GBR", "BRG", "BGR"})
        Me.CBRGB.Location = New System.Drawing.Point(1023, 223)
        Me.CBRGB.Name = "CBRGB"
        Me.CBRGB.Size = New System.Drawing.Size(62, 28)
        Me.CBRGB.TabIndex = 59
        Me.CBRGB.Text = "RGB"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1100, 635)
        Me.Controls.Add(Me.CBRGB)
        Me.Controls.Add(Me.CbStartRight)
        Me.Controls.Add(Me.CbSnakeMode)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnReadTP2RGBW)
        Me.Controls.Add(Me.BtnReadTP2RGB)
        Me.Controls.Add(Me.BtnOFD)
        Me.Controls.Add(Me.PbPlayoverCut)
        Me.Controls.Add(Me.HSB1)
        Me.Controls.Add(Me.PbStop)
        Me.Controls.Add(Me.PbPlay)
        Me.Controls.Add(Me.TBStop)
        Me.Controls.Add(Me.TBStart)
        Me.Controls.Add(Me.BtnSetStop)
        Me.Controls.Add(Me.BtnSetStart)
        Me.Controls.Add(Me.TBAktFrame)
        Me.Controls.Add(Me.BtnLastFrame)
        Me.Controls.Add(Me.BtnFirstFrame)
        Me.Controls.Add(Me.LDMXLenth)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnWrite)
        Me.Controls.Add(Me.CBLeds)
        Me.Controls.Add(Me.TBLeds)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FsBalken)
        Me.Controls.Add(Me.AnzSpalten)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CBSmart)
        Me.Controls.Add(Me.BtnReadAn)
        Me.Controls.Add(Me.FrameCount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DstFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SrcFile)
        Me.HelpButton = True
        Me.Name = "Form1"
        Me.Text = "ATCE Artnet to TPM2 Converter + Editor"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPlayoverCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPlay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PBActCom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SrcFile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DstFile As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FrameCount As System.Windows.Forms.Label
    Friend WithEvents BtnReadAn As System.Windows.Forms.Button
    Friend WithEvents CBSmart As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AnzSpalten As System.Windows.Forms.TextBox
    Friend WithEvents FsBalken As System.Windows.Forms.ProgressBar
    Friend WithEvents TBLeds As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CBLeds As System.Windows.Forms.CheckBox
    Friend WithEvents BtnWrite As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LDMXLenth As System.Windows.Forms.Label
    Friend WithEvents BtnFirstFrame As System.Windows.Forms.Button
    Friend WithEvents BtnLastFrame As System.Windows.Forms.Button
    Friend WithEvents TBAktFrame As System.Windows.Forms.TextBox
    Friend WithEvents BtnSetStart As System.Windows.Forms.Button
    Friend WithEvents BtnSetStop As System.Windows.Forms.Button
    Friend WithEvents TBStart As System.Windows.Forms.TextBox
    Friend WithEvents TBStop As System.Windows.Forms.TextBox
    Friend WithEvents PbPlay As System.Windows.Forms.PictureBox
    Friend WithEvents PbStop As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HSB1 As System.Windows.Forms.HScrollBar
    Friend WithEvents CBComPorts As System.Windows.Forms.ComboBox
    Friend WithEvents BtnStartSend As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents BtnStopSend As System.Windows.Forms.Button
    Friend WithEvents PbPlayoverCut As System.Windows.Forms.PictureBox
    Friend WithEvents BtnOFD As System.Windows.Forms.Button
    Friend WithEvents BtnReadTP2RGB As System.Windows.Forms.Button
    Friend WithEvents BtnReadTP2RGBW As System.Windows.Forms.Button
    Friend WithEvents HSBGamma As System.Windows.Forms.HScrollBar
    Friend WithEvents LGamma As System.Windows.Forms.Label
    Friend WithEvents CBGamma As System.Windows.Forms.CheckBox
    Friend WithEvents LGammaOut As System.Windows.Forms.Label
    Friend WithEvents HSBGammaOut As System.Windows.Forms.HScrollBar
    Friend WithEvents CbGammaOut As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CbSnakeMode As System.Windows.Forms.CheckBox
    Friend WithEvents CbStartRight As System.Windows.Forms.CheckBox
    Friend WithEvents PBActCom As System.Windows.Forms.PictureBox
    Friend WithEvents CBBaud As System.Windows.Forms.ComboBox
    Friend WithEvents CBRGB As System.Windows.Forms.ComboBox
End Class
