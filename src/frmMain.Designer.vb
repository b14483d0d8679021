<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblW6WX = New System.Windows.Forms.Label()
        Me.lbl4U1UN = New System.Windows.Forms.Label()
        Me.lblVE8AT = New System.Windows.Forms.Label()
        Me.lblJA2IGY = New System.Windows.Forms.Label()
        Me.lbl4S7B = New System.Windows.Forms.Label()
        Me.lblVR2B = New System.Windows.Forms.Label()
        Me.lblZS6DN = New System.Windows.Forms.Label()
        Me.lblOA4B = New System.Windows.Forms.Label()
        Me.lblLU4AA = New System.Windows.Forms.Label()
        Me.lblYV5B = New System.Windows.Forms.Label()
        Me.lblKH6WO = New System.Windows.Forms.Label()
        Me.lblZL6B = New System.Windows.Forms.Label()
        Me.lblVK6RBP = New System.Windows.Forms.Label()
        Me.lbl5Z4B = New System.Windows.Forms.Label()
        Me.lblRR9O = New System.Windows.Forms.Label()
        Me.lbl4X6TU = New System.Windows.Forms.Label()
        Me.lblOH2B = New System.Windows.Forms.Label()
        Me.lblCS3B = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblUTC = New System.Windows.Forms.Label()
        Me.lblQRB = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDirection = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblActiveStation = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNext = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblLocator = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblRaster = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblLicensed = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cbFrequency = New System.Windows.Forms.ComboBox()
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblQTH = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbStop = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbMI = New System.Windows.Forms.CheckBox()
        Me.lblA1 = New System.Windows.Forms.Label()
        Me.lblA2 = New System.Windows.Forms.Label()
        Me.lblA3 = New System.Windows.Forms.Label()
        Me.lblA4 = New System.Windows.Forms.Label()
        Me.lblA5 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(8, 52)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(700, 350)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblW6WX
        '
        Me.lblW6WX.AutoSize = True
        Me.lblW6WX.BackColor = System.Drawing.Color.Red
        Me.lblW6WX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblW6WX.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblW6WX.Location = New System.Drawing.Point(100, 144)
        Me.lblW6WX.Name = "lblW6WX"
        Me.lblW6WX.Size = New System.Drawing.Size(42, 16)
        Me.lblW6WX.TabIndex = 3
        Me.lblW6WX.Text = "W6WX"
        Me.lblW6WX.Visible = False
        '
        'lbl4U1UN
        '
        Me.lbl4U1UN.AutoSize = True
        Me.lbl4U1UN.BackColor = System.Drawing.Color.Red
        Me.lbl4U1UN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl4U1UN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4U1UN.Location = New System.Drawing.Point(200, 140)
        Me.lbl4U1UN.Name = "lbl4U1UN"
        Me.lbl4U1UN.Size = New System.Drawing.Size(42, 16)
        Me.lbl4U1UN.TabIndex = 4
        Me.lbl4U1UN.Text = "4U1UN"
        Me.lbl4U1UN.Visible = False
        '
        'lblVE8AT
        '
        Me.lblVE8AT.AutoSize = True
        Me.lblVE8AT.BackColor = System.Drawing.Color.Red
        Me.lblVE8AT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVE8AT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVE8AT.Location = New System.Drawing.Point(212, 88)
        Me.lblVE8AT.Name = "lblVE8AT"
        Me.lblVE8AT.Size = New System.Drawing.Size(43, 16)
        Me.lblVE8AT.TabIndex = 5
        Me.lblVE8AT.Text = "VE8AT"
        Me.lblVE8AT.Visible = False
        '
        'lblJA2IGY
        '
        Me.lblJA2IGY.AutoSize = True
        Me.lblJA2IGY.BackColor = System.Drawing.Color.Red
        Me.lblJA2IGY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJA2IGY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJA2IGY.Location = New System.Drawing.Point(612, 140)
        Me.lblJA2IGY.Name = "lblJA2IGY"
        Me.lblJA2IGY.Size = New System.Drawing.Size(47, 16)
        Me.lblJA2IGY.TabIndex = 6
        Me.lblJA2IGY.Text = "JA2IGY"
        Me.lblJA2IGY.Visible = False
        '
        'lbl4S7B
        '
        Me.lbl4S7B.AutoSize = True
        Me.lbl4S7B.BackColor = System.Drawing.Color.Red
        Me.lbl4S7B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl4S7B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4S7B.Location = New System.Drawing.Point(496, 208)
        Me.lbl4S7B.Name = "lbl4S7B"
        Me.lbl4S7B.Size = New System.Drawing.Size(35, 16)
        Me.lbl4S7B.TabIndex = 7
        Me.lbl4S7B.Text = "4S7B"
        Me.lbl4S7B.Visible = False
        '
        'lblVR2B
        '
        Me.lblVR2B.AutoSize = True
        Me.lblVR2B.BackColor = System.Drawing.Color.Red
        Me.lblVR2B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVR2B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVR2B.Location = New System.Drawing.Point(560, 180)
        Me.lblVR2B.Name = "lblVR2B"
        Me.lblVR2B.Size = New System.Drawing.Size(37, 16)
        Me.lblVR2B.TabIndex = 8
        Me.lblVR2B.Text = "VR2B"
        Me.lblVR2B.Visible = False
        '
        'lblZS6DN
        '
        Me.lblZS6DN.AutoSize = True
        Me.lblZS6DN.BackColor = System.Drawing.Color.Red
        Me.lblZS6DN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZS6DN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZS6DN.Location = New System.Drawing.Point(396, 276)
        Me.lblZS6DN.Name = "lblZS6DN"
        Me.lblZS6DN.Size = New System.Drawing.Size(43, 16)
        Me.lblZS6DN.TabIndex = 9
        Me.lblZS6DN.Text = "ZS6DN"
        Me.lblZS6DN.Visible = False
        '
        'lblOA4B
        '
        Me.lblOA4B.AutoSize = True
        Me.lblOA4B.BackColor = System.Drawing.Color.Red
        Me.lblOA4B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOA4B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA4B.Location = New System.Drawing.Point(184, 228)
        Me.lblOA4B.Name = "lblOA4B"
        Me.lblOA4B.Size = New System.Drawing.Size(38, 16)
        Me.lblOA4B.TabIndex = 10
        Me.lblOA4B.Text = "OA4B"
        Me.lblOA4B.Visible = False
        '
        'lblLU4AA
        '
        Me.lblLU4AA.AutoSize = True
        Me.lblLU4AA.BackColor = System.Drawing.Color.Red
        Me.lblLU4AA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLU4AA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLU4AA.Location = New System.Drawing.Point(244, 276)
        Me.lblLU4AA.Name = "lblLU4AA"
        Me.lblLU4AA.Size = New System.Drawing.Size(45, 16)
        Me.lblLU4AA.TabIndex = 11
        Me.lblLU4AA.Text = "LU4AA"
        Me.lblLU4AA.Visible = False
        '
        'lblYV5B
        '
        Me.lblYV5B.AutoSize = True
        Me.lblYV5B.BackColor = System.Drawing.Color.Red
        Me.lblYV5B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYV5B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYV5B.Location = New System.Drawing.Point(224, 204)
        Me.lblYV5B.Name = "lblYV5B"
        Me.lblYV5B.Size = New System.Drawing.Size(37, 16)
        Me.lblYV5B.TabIndex = 12
        Me.lblYV5B.Text = "YV5B"
        Me.lblYV5B.Visible = False
        '
        'lblKH6WO
        '
        Me.lblKH6WO.AutoSize = True
        Me.lblKH6WO.BackColor = System.Drawing.Color.Red
        Me.lblKH6WO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKH6WO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKH6WO.Location = New System.Drawing.Point(44, 184)
        Me.lblKH6WO.Name = "lblKH6WO"
        Me.lblKH6WO.Size = New System.Drawing.Size(47, 16)
        Me.lblKH6WO.TabIndex = 13
        Me.lblKH6WO.Text = "KH6WO"
        Me.lblKH6WO.Visible = False
        '
        'lblZL6B
        '
        Me.lblZL6B.AutoSize = True
        Me.lblZL6B.BackColor = System.Drawing.Color.Red
        Me.lblZL6B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZL6B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZL6B.Location = New System.Drawing.Point(668, 288)
        Me.lblZL6B.Name = "lblZL6B"
        Me.lblZL6B.Size = New System.Drawing.Size(36, 16)
        Me.lblZL6B.TabIndex = 14
        Me.lblZL6B.Text = "ZL6B"
        Me.lblZL6B.Visible = False
        '
        'lblVK6RBP
        '
        Me.lblVK6RBP.AutoSize = True
        Me.lblVK6RBP.BackColor = System.Drawing.Color.Red
        Me.lblVK6RBP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVK6RBP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVK6RBP.Location = New System.Drawing.Point(564, 284)
        Me.lblVK6RBP.Name = "lblVK6RBP"
        Me.lblVK6RBP.Size = New System.Drawing.Size(51, 16)
        Me.lblVK6RBP.TabIndex = 15
        Me.lblVK6RBP.Text = "VK6RBP"
        Me.lblVK6RBP.Visible = False
        '
        'lbl5Z4B
        '
        Me.lbl5Z4B.AutoSize = True
        Me.lbl5Z4B.BackColor = System.Drawing.Color.Red
        Me.lbl5Z4B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl5Z4B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5Z4B.Location = New System.Drawing.Point(416, 220)
        Me.lbl5Z4B.Name = "lbl5Z4B"
        Me.lbl5Z4B.Size = New System.Drawing.Size(35, 16)
        Me.lbl5Z4B.TabIndex = 16
        Me.lbl5Z4B.Text = "5Z4B"
        Me.lbl5Z4B.Visible = False
        '
        'lblRR9O
        '
        Me.lblRR9O.AutoSize = True
        Me.lblRR9O.BackColor = System.Drawing.Color.Red
        Me.lblRR9O.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRR9O.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR9O.Location = New System.Drawing.Point(504, 120)
        Me.lblRR9O.Name = "lblRR9O"
        Me.lblRR9O.Size = New System.Drawing.Size(37, 16)
        Me.lblRR9O.TabIndex = 17
        Me.lblRR9O.Text = "RR9O"
        Me.lblRR9O.Visible = False
        '
        'lbl4X6TU
        '
        Me.lbl4X6TU.AutoSize = True
        Me.lbl4X6TU.BackColor = System.Drawing.Color.Red
        Me.lbl4X6TU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl4X6TU.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4X6TU.Location = New System.Drawing.Point(404, 152)
        Me.lbl4X6TU.Name = "lbl4X6TU"
        Me.lbl4X6TU.Size = New System.Drawing.Size(42, 16)
        Me.lbl4X6TU.TabIndex = 18
        Me.lbl4X6TU.Text = "4X6TU"
        Me.lbl4X6TU.Visible = False
        '
        'lblOH2B
        '
        Me.lblOH2B.AutoSize = True
        Me.lblOH2B.BackColor = System.Drawing.Color.Red
        Me.lblOH2B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOH2B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOH2B.Location = New System.Drawing.Point(388, 104)
        Me.lblOH2B.Name = "lblOH2B"
        Me.lblOH2B.Size = New System.Drawing.Size(37, 16)
        Me.lblOH2B.TabIndex = 19
        Me.lblOH2B.Text = "OH2B"
        Me.lblOH2B.Visible = False
        '
        'lblCS3B
        '
        Me.lblCS3B.AutoSize = True
        Me.lblCS3B.BackColor = System.Drawing.Color.Red
        Me.lblCS3B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCS3B.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCS3B.Location = New System.Drawing.Point(292, 152)
        Me.lblCS3B.Name = "lblCS3B"
        Me.lblCS3B.Size = New System.Drawing.Size(37, 16)
        Me.lblCS3B.TabIndex = 20
        Me.lblCS3B.Text = "CS3B"
        Me.lblCS3B.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "UTC:"
        '
        'lblUTC
        '
        Me.lblUTC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUTC.Location = New System.Drawing.Point(64, 28)
        Me.lblUTC.Name = "lblUTC"
        Me.lblUTC.Size = New System.Drawing.Size(76, 19)
        Me.lblUTC.TabIndex = 22
        '
        'lblQRB
        '
        Me.lblQRB.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQRB.Location = New System.Drawing.Point(440, 28)
        Me.lblQRB.Name = "lblQRB"
        Me.lblQRB.Size = New System.Drawing.Size(96, 19)
        Me.lblQRB.TabIndex = 24
        Me.lblQRB.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(372, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 19)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "QRB:"
        Me.Label5.Visible = False
        '
        'lblDirection
        '
        Me.lblDirection.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirection.Location = New System.Drawing.Point(648, 28)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(56, 19)
        Me.lblDirection.TabIndex = 26
        Me.lblDirection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDirection.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(560, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 19)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Direction:"
        Me.Label11.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(144, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 19)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Frequency:"
        '
        'lblActiveStation
        '
        Me.lblActiveStation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveStation.Location = New System.Drawing.Point(120, 408)
        Me.lblActiveStation.Name = "lblActiveStation"
        Me.lblActiveStation.Size = New System.Drawing.Size(76, 19)
        Me.lblActiveStation.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 408)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 18)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Active beacon:"
        '
        'lblNext
        '
        Me.lblNext.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNext.Location = New System.Drawing.Point(120, 432)
        Me.lblNext.Name = "lblNext"
        Me.lblNext.Size = New System.Drawing.Size(76, 19)
        Me.lblNext.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 432)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 19)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Next beacon:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(204, 408)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 18)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "QTH:"
        '
        'lblLocator
        '
        Me.lblLocator.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocator.Location = New System.Drawing.Point(636, 408)
        Me.lblLocator.Name = "lblLocator"
        Me.lblLocator.Size = New System.Drawing.Size(72, 19)
        Me.lblLocator.TabIndex = 35
        Me.lblLocator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(568, 408)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 18)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Locator:"
        '
        'lblRaster
        '
        Me.lblRaster.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaster.Location = New System.Drawing.Point(652, 432)
        Me.lblRaster.Name = "lblRaster"
        Me.lblRaster.Size = New System.Drawing.Size(56, 19)
        Me.lblRaster.TabIndex = 37
        Me.lblRaster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(564, 432)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 19)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Time slot:"
        '
        'lblLicensed
        '
        Me.lblLicensed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensed.Location = New System.Drawing.Point(168, 456)
        Me.lblLicensed.Name = "lblLicensed"
        Me.lblLicensed.Size = New System.Drawing.Size(232, 15)
        Me.lblLicensed.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 456)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(164, 14)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "This program is licensed for"
        '
        'cbFrequency
        '
        Me.cbFrequency.BackColor = System.Drawing.Color.Red
        Me.cbFrequency.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFrequency.FormattingEnabled = True
        Me.cbFrequency.Items.AddRange(New Object() {"14,100 kHz", "18,110 kHz", "21,150 kHz", "24,930 kHz", "28,200 kHz", "All"})
        Me.cbFrequency.Location = New System.Drawing.Point(244, 27)
        Me.cbFrequency.Name = "cbFrequency"
        Me.cbFrequency.Size = New System.Drawing.Size(120, 24)
        Me.cbFrequency.TabIndex = 40
        Me.cbFrequency.Text = "14,100 kHz"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.PropertiesToolStripMenuItem.Text = "Settings"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropertiesToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(715, 24)
        Me.MenuStrip2.TabIndex = 41
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(616, 456)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "© SELVIRIO 2015"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQTH
        '
        Me.lblQTH.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQTH.Location = New System.Drawing.Point(256, 408)
        Me.lblQTH.Name = "lblQTH"
        Me.lblQTH.Size = New System.Drawing.Size(304, 16)
        Me.lblQTH.TabIndex = 43
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(328, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(372, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Background image: NASA/Goddard Space Flight Center (Source: Wikipedia) "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(432, 456)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 14)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Stop changing"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbStop
        '
        Me.cbStop.AutoSize = True
        Me.cbStop.Location = New System.Drawing.Point(516, 456)
        Me.cbStop.Name = "cbStop"
        Me.cbStop.Size = New System.Drawing.Size(15, 14)
        Me.cbStop.TabIndex = 47
        Me.cbStop.UseVisualStyleBackColor = True
        '
        'rbMI
        '
        Me.rbMI.AutoSize = True
        Me.rbMI.Location = New System.Drawing.Point(420, 31)
        Me.rbMI.Name = "rbMI"
        Me.rbMI.Size = New System.Drawing.Size(15, 14)
        Me.rbMI.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.rbMI, "If checked QRB in mi else in km")
        Me.rbMI.UseVisualStyleBackColor = True
        Me.rbMI.Visible = False
        '
        'lblA1
        '
        Me.lblA1.AutoSize = True
        Me.lblA1.BackColor = System.Drawing.Color.Red
        Me.lblA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblA1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA1.Location = New System.Drawing.Point(12, 384)
        Me.lblA1.Name = "lblA1"
        Me.lblA1.Size = New System.Drawing.Size(65, 16)
        Me.lblA1.TabIndex = 49
        Me.lblA1.Text = "14,100 kHz"
        Me.lblA1.Visible = False
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.BackColor = System.Drawing.Color.Yellow
        Me.lblA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblA2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA2.Location = New System.Drawing.Point(76, 384)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(64, 16)
        Me.lblA2.TabIndex = 50
        Me.lblA2.Text = "18,110 kHz"
        Me.lblA2.Visible = False
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.BackColor = System.Drawing.Color.Lime
        Me.lblA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblA3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA3.Location = New System.Drawing.Point(140, 384)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(65, 16)
        Me.lblA3.TabIndex = 51
        Me.lblA3.Text = "21,150 kHz"
        Me.lblA3.Visible = False
        '
        'lblA4
        '
        Me.lblA4.AutoSize = True
        Me.lblA4.BackColor = System.Drawing.Color.Cyan
        Me.lblA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblA4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA4.Location = New System.Drawing.Point(204, 384)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(65, 16)
        Me.lblA4.TabIndex = 52
        Me.lblA4.Text = "24,930 kHz"
        Me.lblA4.Visible = False
        '
        'lblA5
        '
        Me.lblA5.AutoSize = True
        Me.lblA5.BackColor = System.Drawing.Color.Fuchsia
        Me.lblA5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblA5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA5.Location = New System.Drawing.Point(268, 384)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(65, 16)
        Me.lblA5.TabIndex = 53
        Me.lblA5.Text = "28,200 kHz"
        Me.lblA5.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 476)
        Me.Controls.Add(Me.lblA5)
        Me.Controls.Add(Me.lblA4)
        Me.Controls.Add(Me.lblA3)
        Me.Controls.Add(Me.lblA2)
        Me.Controls.Add(Me.lblA1)
        Me.Controls.Add(Me.rbMI)
        Me.Controls.Add(Me.cbStop)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblQTH)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbFrequency)
        Me.Controls.Add(Me.lblLicensed)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblRaster)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblLocator)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblNext)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblActiveStation)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblDirection)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblQRB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblUTC)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCS3B)
        Me.Controls.Add(Me.lblOH2B)
        Me.Controls.Add(Me.lbl4X6TU)
        Me.Controls.Add(Me.lblRR9O)
        Me.Controls.Add(Me.lbl5Z4B)
        Me.Controls.Add(Me.lblVK6RBP)
        Me.Controls.Add(Me.lblZL6B)
        Me.Controls.Add(Me.lblKH6WO)
        Me.Controls.Add(Me.lblYV5B)
        Me.Controls.Add(Me.lblLU4AA)
        Me.Controls.Add(Me.lblOA4B)
        Me.Controls.Add(Me.lblZS6DN)
        Me.Controls.Add(Me.lblVR2B)
        Me.Controls.Add(Me.lbl4S7B)
        Me.Controls.Add(Me.lblJA2IGY)
        Me.Controls.Add(Me.lblVE8AT)
        Me.Controls.Add(Me.lbl4U1UN)
        Me.Controls.Add(Me.lblW6WX)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "NCDXF/IARU-beacons"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblW6WX As System.Windows.Forms.Label
    Friend WithEvents lbl4U1UN As System.Windows.Forms.Label
    Friend WithEvents lblVE8AT As System.Windows.Forms.Label
    Friend WithEvents lblJA2IGY As System.Windows.Forms.Label
    Friend WithEvents lbl4S7B As System.Windows.Forms.Label
    Friend WithEvents lblVR2B As System.Windows.Forms.Label
    Friend WithEvents lblZS6DN As System.Windows.Forms.Label
    Friend WithEvents lblOA4B As System.Windows.Forms.Label
    Friend WithEvents lblLU4AA As System.Windows.Forms.Label
    Friend WithEvents lblYV5B As System.Windows.Forms.Label
    Friend WithEvents lblKH6WO As System.Windows.Forms.Label
    Friend WithEvents lblZL6B As System.Windows.Forms.Label
    Friend WithEvents lblVK6RBP As System.Windows.Forms.Label
    Friend WithEvents lbl5Z4B As System.Windows.Forms.Label
    Friend WithEvents lblRR9O As System.Windows.Forms.Label
    Friend WithEvents lbl4X6TU As System.Windows.Forms.Label
    Friend WithEvents lblOH2B As System.Windows.Forms.Label
    Friend WithEvents lblCS3B As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblUTC As System.Windows.Forms.Label
    Friend WithEvents lblQRB As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDirection As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblActiveStation As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblNext As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblLocator As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblRaster As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblLicensed As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cbFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblQTH As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbStop As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbMI As System.Windows.Forms.CheckBox
    Friend WithEvents lblA1 As System.Windows.Forms.Label
    Friend WithEvents lblA2 As System.Windows.Forms.Label
    Friend WithEvents lblA3 As System.Windows.Forms.Label
    Friend WithEvents lblA4 As System.Windows.Forms.Label
    Friend WithEvents lblA5 As System.Windows.Forms.Label

End Class
