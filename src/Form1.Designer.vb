<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Start_Stop = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbMeaval = New System.Windows.Forms.Label
        Me.tbTestOrder = New System.Windows.Forms.TextBox
        Me.TestOrderChange = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbR1 = New System.Windows.Forms.Label
        Me.tbR1 = New System.Windows.Forms.TextBox
        Me.SetR1 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbNom = New System.Windows.Forms.Label
        Me.tbNom = New System.Windows.Forms.TextBox
        Me.SetNom = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.lbOSG = New System.Windows.Forms.Label
        Me.tbOSG = New System.Windows.Forms.TextBox
        Me.SetOSG = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbOEG = New System.Windows.Forms.Label
        Me.tbOEG = New System.Windows.Forms.TextBox
        Me.SetOEG = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbUEG = New System.Windows.Forms.Label
        Me.tbUEG = New System.Windows.Forms.TextBox
        Me.SetUEG = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbUSG = New System.Windows.Forms.Label
        Me.tbUSG = New System.Windows.Forms.TextBox
        Me.SetUSG = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.lbMaster1 = New System.Windows.Forms.Label
        Me.tbMaster1 = New System.Windows.Forms.TextBox
        Me.SetMaster1 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbMaster2 = New System.Windows.Forms.Label
        Me.tbMaster2 = New System.Windows.Forms.TextBox
        Me.SetMaster2 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SetRes = New System.Windows.Forms.Button
        Me.tbRes = New System.Windows.Forms.TextBox
        Me.lbRes = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbCharName = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.SetUnit = New System.Windows.Forms.Button
        Me.tbUnit = New System.Windows.Forms.TextBox
        Me.lbUnit = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tbRi18 = New System.Windows.Forms.TextBox
        Me.SetRi18 = New System.Windows.Forms.Button
        Me.lbRi18 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Duplicate = New System.Windows.Forms.Button
        Me.lbTestOrder = New System.Windows.Forms.Label
        Me.GetList = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lbTestScheme = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lbTestStep = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.SetCharName = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Host / IP-Adresse"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(117, 9)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(235, 20)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "127.0.0.1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "TCP-Port"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(117, 36)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(235, 20)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Text = "2044"
        '
        'Start_Stop
        '
        Me.Start_Stop.Location = New System.Drawing.Point(12, 65)
        Me.Start_Stop.Name = "Start_Stop"
        Me.Start_Stop.Size = New System.Drawing.Size(341, 28)
        Me.Start_Stop.TabIndex = 4
        Me.Start_Stop.Text = "Start"
        Me.Start_Stop.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Mea. Value"
        '
        'lbMeaval
        '
        Me.lbMeaval.AutoSize = True
        Me.lbMeaval.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbMeaval.Location = New System.Drawing.Point(93, 19)
        Me.lbMeaval.Name = "lbMeaval"
        Me.lbMeaval.Size = New System.Drawing.Size(34, 13)
        Me.lbMeaval.TabIndex = 8
        Me.lbMeaval.Text = "0.001"
        '
        'tbTestOrder
        '
        Me.tbTestOrder.Location = New System.Drawing.Point(9, 34)
        Me.tbTestOrder.Name = "tbTestOrder"
        Me.tbTestOrder.Size = New System.Drawing.Size(163, 20)
        Me.tbTestOrder.TabIndex = 52
        '
        'TestOrderChange
        '
        Me.TestOrderChange.Location = New System.Drawing.Point(176, 32)
        Me.TestOrderChange.Name = "TestOrderChange"
        Me.TestOrderChange.Size = New System.Drawing.Size(75, 23)
        Me.TestOrderChange.TabIndex = 53
        Me.TestOrderChange.Text = "Change"
        Me.TestOrderChange.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Register R1"
        '
        'lbR1
        '
        Me.lbR1.AutoSize = True
        Me.lbR1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbR1.Location = New System.Drawing.Point(93, 21)
        Me.lbR1.Name = "lbR1"
        Me.lbR1.Size = New System.Drawing.Size(13, 13)
        Me.lbR1.TabIndex = 44
        Me.lbR1.Text = "0"
        '
        'tbR1
        '
        Me.tbR1.Location = New System.Drawing.Point(149, 18)
        Me.tbR1.Name = "tbR1"
        Me.tbR1.Size = New System.Drawing.Size(102, 20)
        Me.tbR1.TabIndex = 45
        '
        'SetR1
        '
        Me.SetR1.Location = New System.Drawing.Point(257, 16)
        Me.SetR1.Name = "SetR1"
        Me.SetR1.Size = New System.Drawing.Size(75, 23)
        Me.SetR1.TabIndex = 46
        Me.SetR1.Text = "Set"
        Me.SetR1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Nominal Size"
        '
        'lbNom
        '
        Me.lbNom.AutoSize = True
        Me.lbNom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbNom.Location = New System.Drawing.Point(93, 40)
        Me.lbNom.Name = "lbNom"
        Me.lbNom.Size = New System.Drawing.Size(13, 13)
        Me.lbNom.TabIndex = 10
        Me.lbNom.Text = "0"
        '
        'tbNom
        '
        Me.tbNom.Location = New System.Drawing.Point(150, 38)
        Me.tbNom.Name = "tbNom"
        Me.tbNom.Size = New System.Drawing.Size(102, 20)
        Me.tbNom.TabIndex = 11
        '
        'SetNom
        '
        Me.SetNom.Location = New System.Drawing.Point(260, 38)
        Me.SetNom.Name = "SetNom"
        Me.SetNom.Size = New System.Drawing.Size(75, 23)
        Me.SetNom.TabIndex = 12
        Me.SetNom.Text = "Set"
        Me.SetNom.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "USL"
        '
        'lbOSG
        '
        Me.lbOSG.AutoSize = True
        Me.lbOSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbOSG.Location = New System.Drawing.Point(93, 64)
        Me.lbOSG.Name = "lbOSG"
        Me.lbOSG.Size = New System.Drawing.Size(13, 13)
        Me.lbOSG.TabIndex = 19
        Me.lbOSG.Text = "0"
        '
        'tbOSG
        '
        Me.tbOSG.Location = New System.Drawing.Point(150, 62)
        Me.tbOSG.Name = "tbOSG"
        Me.tbOSG.Size = New System.Drawing.Size(102, 20)
        Me.tbOSG.TabIndex = 20
        '
        'SetOSG
        '
        Me.SetOSG.Location = New System.Drawing.Point(260, 62)
        Me.SetOSG.Name = "SetOSG"
        Me.SetOSG.Size = New System.Drawing.Size(75, 23)
        Me.SetOSG.TabIndex = 21
        Me.SetOSG.Text = "Set"
        Me.SetOSG.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "UCL"
        '
        'lbOEG
        '
        Me.lbOEG.AutoSize = True
        Me.lbOEG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbOEG.Location = New System.Drawing.Point(93, 88)
        Me.lbOEG.Name = "lbOEG"
        Me.lbOEG.Size = New System.Drawing.Size(13, 13)
        Me.lbOEG.TabIndex = 23
        Me.lbOEG.Text = "0"
        '
        'tbOEG
        '
        Me.tbOEG.Location = New System.Drawing.Point(150, 86)
        Me.tbOEG.Name = "tbOEG"
        Me.tbOEG.Size = New System.Drawing.Size(102, 20)
        Me.tbOEG.TabIndex = 24
        '
        'SetOEG
        '
        Me.SetOEG.Location = New System.Drawing.Point(260, 86)
        Me.SetOEG.Name = "SetOEG"
        Me.SetOEG.Size = New System.Drawing.Size(75, 23)
        Me.SetOEG.TabIndex = 25
        Me.SetOEG.Text = "Set"
        Me.SetOEG.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "LCL"
        '
        'lbUEG
        '
        Me.lbUEG.AutoSize = True
        Me.lbUEG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbUEG.Location = New System.Drawing.Point(93, 112)
        Me.lbUEG.Name = "lbUEG"
        Me.lbUEG.Size = New System.Drawing.Size(13, 13)
        Me.lbUEG.TabIndex = 27
        Me.lbUEG.Text = "0"
        '
        'tbUEG
        '
        Me.tbUEG.Location = New System.Drawing.Point(150, 110)
        Me.tbUEG.Name = "tbUEG"
        Me.tbUEG.Size = New System.Drawing.Size(102, 20)
        Me.tbUEG.TabIndex = 28
        '
        'SetUEG
        '
        Me.SetUEG.Location = New System.Drawing.Point(260, 110)
        Me.SetUEG.Name = "SetUEG"
        Me.SetUEG.Size = New System.Drawing.Size(75, 23)
        Me.SetUEG.TabIndex = 29
        Me.SetUEG.Text = "Set"
        Me.SetUEG.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "LSL"
        '
        'lbUSG
        '
        Me.lbUSG.AutoSize = True
        Me.lbUSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbUSG.Location = New System.Drawing.Point(93, 136)
        Me.lbUSG.Name = "lbUSG"
        Me.lbUSG.Size = New System.Drawing.Size(13, 13)
        Me.lbUSG.TabIndex = 31
        Me.lbUSG.Text = "0"
        '
        'tbUSG
        '
        Me.tbUSG.Location = New System.Drawing.Point(150, 134)
        Me.tbUSG.Name = "tbUSG"
        Me.tbUSG.Size = New System.Drawing.Size(102, 20)
        Me.tbUSG.TabIndex = 32
        '
        'SetUSG
        '
        Me.SetUSG.Location = New System.Drawing.Point(260, 134)
        Me.SetUSG.Name = "SetUSG"
        Me.SetUSG.Size = New System.Drawing.Size(75, 23)
        Me.SetUSG.TabIndex = 33
        Me.SetUSG.Text = "Set"
        Me.SetUSG.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Master 1"
        '
        'lbMaster1
        '
        Me.lbMaster1.AutoSize = True
        Me.lbMaster1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbMaster1.Location = New System.Drawing.Point(93, 160)
        Me.lbMaster1.Name = "lbMaster1"
        Me.lbMaster1.Size = New System.Drawing.Size(13, 13)
        Me.lbMaster1.TabIndex = 35
        Me.lbMaster1.Text = "0"
        '
        'tbMaster1
        '
        Me.tbMaster1.Location = New System.Drawing.Point(150, 158)
        Me.tbMaster1.Name = "tbMaster1"
        Me.tbMaster1.Size = New System.Drawing.Size(102, 20)
        Me.tbMaster1.TabIndex = 36
        '
        'SetMaster1
        '
        Me.SetMaster1.Location = New System.Drawing.Point(260, 158)
        Me.SetMaster1.Name = "SetMaster1"
        Me.SetMaster1.Size = New System.Drawing.Size(75, 23)
        Me.SetMaster1.TabIndex = 37
        Me.SetMaster1.Text = "Set"
        Me.SetMaster1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Master 2"
        '
        'lbMaster2
        '
        Me.lbMaster2.AutoSize = True
        Me.lbMaster2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbMaster2.Location = New System.Drawing.Point(93, 184)
        Me.lbMaster2.Name = "lbMaster2"
        Me.lbMaster2.Size = New System.Drawing.Size(13, 13)
        Me.lbMaster2.TabIndex = 39
        Me.lbMaster2.Text = "0"
        '
        'tbMaster2
        '
        Me.tbMaster2.Location = New System.Drawing.Point(150, 182)
        Me.tbMaster2.Name = "tbMaster2"
        Me.tbMaster2.Size = New System.Drawing.Size(102, 20)
        Me.tbMaster2.TabIndex = 40
        '
        'SetMaster2
        '
        Me.SetMaster2.Location = New System.Drawing.Point(260, 182)
        Me.SetMaster2.Name = "SetMaster2"
        Me.SetMaster2.Size = New System.Drawing.Size(75, 23)
        Me.SetMaster2.TabIndex = 41
        Me.SetMaster2.Text = "Set"
        Me.SetMaster2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SetCharName)
        Me.GroupBox1.Controls.Add(Me.SetRes)
        Me.GroupBox1.Controls.Add(Me.tbRes)
        Me.GroupBox1.Controls.Add(Me.lbRes)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lbCharName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.SetUnit)
        Me.GroupBox1.Controls.Add(Me.tbUnit)
        Me.GroupBox1.Controls.Add(Me.lbUnit)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.SetMaster2)
        Me.GroupBox1.Controls.Add(Me.tbMaster2)
        Me.GroupBox1.Controls.Add(Me.lbMaster2)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.lbMeaval)
        Me.GroupBox1.Controls.Add(Me.SetMaster1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tbMaster1)
        Me.GroupBox1.Controls.Add(Me.lbMaster1)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.SetUSG)
        Me.GroupBox1.Controls.Add(Me.tbUSG)
        Me.GroupBox1.Controls.Add(Me.lbUSG)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.SetUEG)
        Me.GroupBox1.Controls.Add(Me.tbUEG)
        Me.GroupBox1.Controls.Add(Me.lbUEG)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.SetOEG)
        Me.GroupBox1.Controls.Add(Me.tbOEG)
        Me.GroupBox1.Controls.Add(Me.lbOEG)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.SetOSG)
        Me.GroupBox1.Controls.Add(Me.tbOSG)
        Me.GroupBox1.Controls.Add(Me.lbOSG)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.SetNom)
        Me.GroupBox1.Controls.Add(Me.tbNom)
        Me.GroupBox1.Controls.Add(Me.lbNom)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 294)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Characteristic C1"
        '
        'SetRes
        '
        Me.SetRes.Location = New System.Drawing.Point(260, 254)
        Me.SetRes.Name = "SetRes"
        Me.SetRes.Size = New System.Drawing.Size(75, 23)
        Me.SetRes.TabIndex = 51
        Me.SetRes.Text = "Set"
        Me.SetRes.UseVisualStyleBackColor = True
        '
        'tbRes
        '
        Me.tbRes.Location = New System.Drawing.Point(150, 254)
        Me.tbRes.Name = "tbRes"
        Me.tbRes.Size = New System.Drawing.Size(102, 20)
        Me.tbRes.TabIndex = 50
        '
        'lbRes
        '
        Me.lbRes.AutoSize = True
        Me.lbRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbRes.Location = New System.Drawing.Point(94, 256)
        Me.lbRes.Name = "lbRes"
        Me.lbRes.Size = New System.Drawing.Size(13, 13)
        Me.lbRes.TabIndex = 49
        Me.lbRes.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 256)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Resolution"
        '
        'lbCharName
        '
        Me.lbCharName.AutoSize = True
        Me.lbCharName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbCharName.Location = New System.Drawing.Point(94, 230)
        Me.lbCharName.Name = "lbCharName"
        Me.lbCharName.Size = New System.Drawing.Size(13, 13)
        Me.lbCharName.TabIndex = 47
        Me.lbCharName.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Name"
        '
        'SetUnit
        '
        Me.SetUnit.Location = New System.Drawing.Point(260, 206)
        Me.SetUnit.Name = "SetUnit"
        Me.SetUnit.Size = New System.Drawing.Size(75, 23)
        Me.SetUnit.TabIndex = 45
        Me.SetUnit.Text = "Set"
        Me.SetUnit.UseVisualStyleBackColor = True
        '
        'tbUnit
        '
        Me.tbUnit.Location = New System.Drawing.Point(150, 206)
        Me.tbUnit.Name = "tbUnit"
        Me.tbUnit.Size = New System.Drawing.Size(102, 20)
        Me.tbUnit.TabIndex = 44
        '
        'lbUnit
        '
        Me.lbUnit.AutoSize = True
        Me.lbUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbUnit.Location = New System.Drawing.Point(93, 208)
        Me.lbUnit.Name = "lbUnit"
        Me.lbUnit.Size = New System.Drawing.Size(13, 13)
        Me.lbUnit.TabIndex = 43
        Me.lbUnit.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Unit"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.tbR1)
        Me.GroupBox2.Controls.Add(Me.lbR1)
        Me.GroupBox2.Controls.Add(Me.SetR1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 399)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(340, 50)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Register"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbRi18)
        Me.GroupBox3.Controls.Add(Me.SetRi18)
        Me.GroupBox3.Controls.Add(Me.lbRi18)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 456)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(340, 71)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Reference Info. Dataset 18 ( Batch / S/N )"
        '
        'tbRi18
        '
        Me.tbRi18.Location = New System.Drawing.Point(9, 39)
        Me.tbRi18.Name = "tbRi18"
        Me.tbRi18.Size = New System.Drawing.Size(242, 20)
        Me.tbRi18.TabIndex = 49
        '
        'SetRi18
        '
        Me.SetRi18.Location = New System.Drawing.Point(257, 39)
        Me.SetRi18.Name = "SetRi18"
        Me.SetRi18.Size = New System.Drawing.Size(75, 23)
        Me.SetRi18.TabIndex = 50
        Me.SetRi18.Text = "Set"
        Me.SetRi18.UseVisualStyleBackColor = True
        '
        'lbRi18
        '
        Me.lbRi18.AutoSize = True
        Me.lbRi18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbRi18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRi18.Location = New System.Drawing.Point(11, 18)
        Me.lbRi18.Name = "lbRi18"
        Me.lbRi18.Size = New System.Drawing.Size(13, 13)
        Me.lbRi18.TabIndex = 48
        Me.lbRi18.Text = "0"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Duplicate)
        Me.GroupBox4.Controls.Add(Me.lbTestOrder)
        Me.GroupBox4.Controls.Add(Me.GetList)
        Me.GroupBox4.Controls.Add(Me.tbTestOrder)
        Me.GroupBox4.Controls.Add(Me.TestOrderChange)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 532)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(340, 86)
        Me.GroupBox4.TabIndex = 51
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Test Order"
        '
        'Duplicate
        '
        Me.Duplicate.Location = New System.Drawing.Point(257, 57)
        Me.Duplicate.Name = "Duplicate"
        Me.Duplicate.Size = New System.Drawing.Size(75, 23)
        Me.Duplicate.TabIndex = 57
        Me.Duplicate.Text = "Duplicate"
        Me.Duplicate.UseVisualStyleBackColor = True
        '
        'lbTestOrder
        '
        Me.lbTestOrder.AutoSize = True
        Me.lbTestOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbTestOrder.Location = New System.Drawing.Point(11, 16)
        Me.lbTestOrder.Name = "lbTestOrder"
        Me.lbTestOrder.Size = New System.Drawing.Size(13, 13)
        Me.lbTestOrder.TabIndex = 54
        Me.lbTestOrder.Text = "0"
        '
        'GetList
        '
        Me.GetList.Location = New System.Drawing.Point(257, 31)
        Me.GetList.Name = "GetList"
        Me.GetList.Size = New System.Drawing.Size(75, 23)
        Me.GetList.TabIndex = 56
        Me.GetList.Text = "Get List"
        Me.GetList.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lbTestScheme)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 621)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(340, 39)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Test Scheme"
        '
        'lbTestScheme
        '
        Me.lbTestScheme.AutoSize = True
        Me.lbTestScheme.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbTestScheme.Location = New System.Drawing.Point(11, 16)
        Me.lbTestScheme.Name = "lbTestScheme"
        Me.lbTestScheme.Size = New System.Drawing.Size(13, 13)
        Me.lbTestScheme.TabIndex = 54
        Me.lbTestScheme.Text = "0"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lbTestStep)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 666)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(340, 39)
        Me.GroupBox6.TabIndex = 53
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Test Step"
        '
        'lbTestStep
        '
        Me.lbTestStep.AutoSize = True
        Me.lbTestStep.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbTestStep.Location = New System.Drawing.Point(11, 16)
        Me.lbTestStep.Name = "lbTestStep"
        Me.lbTestStep.Size = New System.Drawing.Size(13, 13)
        Me.lbTestStep.TabIndex = 54
        Me.lbTestStep.Text = "0"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ListBox1)
        Me.GroupBox7.Location = New System.Drawing.Point(358, 99)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(390, 606)
        Me.GroupBox7.TabIndex = 54
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Gauge Triggered Values"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 19)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(374, 576)
        Me.ListBox1.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(364, 65)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 55
        Me.CheckBox1.Text = "Command Loop"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'SetCharName
        '
        Me.SetCharName.Location = New System.Drawing.Point(260, 230)
        Me.SetCharName.Name = "SetCharName"
        Me.SetCharName.Size = New System.Drawing.Size(75, 23)
        Me.SetCharName.TabIndex = 52
        Me.SetCharName.Text = "Set"
        Me.SetCharName.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 712)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Start_Stop)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test DRALARA_ComGage_Control.DLL"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Start_Stop As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbMeaval As System.Windows.Forms.Label
    Friend WithEvents tbTestOrder As System.Windows.Forms.TextBox
    Friend WithEvents TestOrderChange As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbR1 As System.Windows.Forms.Label
    Friend WithEvents tbR1 As System.Windows.Forms.TextBox
    Friend WithEvents SetR1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbNom As System.Windows.Forms.Label
    Friend WithEvents tbNom As System.Windows.Forms.TextBox
    Friend WithEvents SetNom As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbOSG As System.Windows.Forms.Label
    Friend WithEvents tbOSG As System.Windows.Forms.TextBox
    Friend WithEvents SetOSG As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbOEG As System.Windows.Forms.Label
    Friend WithEvents tbOEG As System.Windows.Forms.TextBox
    Friend WithEvents SetOEG As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbUEG As System.Windows.Forms.Label
    Friend WithEvents tbUEG As System.Windows.Forms.TextBox
    Friend WithEvents SetUEG As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbUSG As System.Windows.Forms.Label
    Friend WithEvents tbUSG As System.Windows.Forms.TextBox
    Friend WithEvents SetUSG As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbMaster1 As System.Windows.Forms.Label
    Friend WithEvents tbMaster1 As System.Windows.Forms.TextBox
    Friend WithEvents SetMaster1 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbMaster2 As System.Windows.Forms.Label
    Friend WithEvents tbMaster2 As System.Windows.Forms.TextBox
    Friend WithEvents SetMaster2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbRi18 As System.Windows.Forms.TextBox
    Friend WithEvents SetRi18 As System.Windows.Forms.Button
    Friend WithEvents lbRi18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents SetUnit As System.Windows.Forms.Button
    Friend WithEvents tbUnit As System.Windows.Forms.TextBox
    Friend WithEvents lbUnit As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbTestOrder As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lbTestScheme As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lbTestStep As System.Windows.Forms.Label
    Friend WithEvents lbCharName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GetList As System.Windows.Forms.Button
    Friend WithEvents Duplicate As System.Windows.Forms.Button
    Friend WithEvents SetRes As System.Windows.Forms.Button
    Friend WithEvents tbRes As System.Windows.Forms.TextBox
    Friend WithEvents lbRes As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SetCharName As System.Windows.Forms.Button

End Class
