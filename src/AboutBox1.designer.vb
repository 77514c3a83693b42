<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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
    Friend WithEvents TableLayoutPanel As System.Windows.Forms.TableLayoutPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutBox1))
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProgramName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblVersionDate = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblEdition = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblInstallTime = New System.Windows.Forms.Label()
        Me.lblFairName = New System.Windows.Forms.Label()
        Me.lblSystemCode = New System.Windows.Forms.Label()
        Me.lblActivation = New System.Windows.Forms.Label()
        Me.lblServicePlanNumber = New System.Windows.Forms.Label()
        Me.lblServicePlanExpires = New System.Windows.Forms.Label()
        Me.lblServicePlanDaysLeft = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblWindowsVersion = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblWindowsPlatform = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblCurrentDataFileLocation = New System.Windows.Forms.Label()
        Me.lblMicrosoftAccessLocation = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel.Controls.Add(Me.lblVersion, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel.Controls.Add(Me.lblProgramName, 1, 0)
        Me.TableLayoutPanel.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.lblVersionDate, 1, 2)
        Me.TableLayoutPanel.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel.Controls.Add(Me.lblEdition, 1, 4)
        Me.TableLayoutPanel.Controls.Add(Me.Label9, 0, 5)
        Me.TableLayoutPanel.Controls.Add(Me.lblSerialNumber, 1, 5)
        Me.TableLayoutPanel.Controls.Add(Me.Label12, 0, 7)
        Me.TableLayoutPanel.Controls.Add(Me.Label13, 0, 8)
        Me.TableLayoutPanel.Controls.Add(Me.Label14, 0, 9)
        Me.TableLayoutPanel.Controls.Add(Me.Label15, 0, 10)
        Me.TableLayoutPanel.Controls.Add(Me.Label16, 0, 11)
        Me.TableLayoutPanel.Controls.Add(Me.Label21, 0, 3)
        Me.TableLayoutPanel.Controls.Add(Me.lblInstallTime, 1, 3)
        Me.TableLayoutPanel.Controls.Add(Me.lblFairName, 1, 6)
        Me.TableLayoutPanel.Controls.Add(Me.lblSystemCode, 1, 7)
        Me.TableLayoutPanel.Controls.Add(Me.lblActivation, 1, 8)
        Me.TableLayoutPanel.Controls.Add(Me.lblServicePlanNumber, 1, 9)
        Me.TableLayoutPanel.Controls.Add(Me.lblServicePlanExpires, 1, 10)
        Me.TableLayoutPanel.Controls.Add(Me.lblServicePlanDaysLeft, 1, 11)
        Me.TableLayoutPanel.Controls.Add(Me.Label19, 0, 12)
        Me.TableLayoutPanel.Controls.Add(Me.lblWindowsVersion, 1, 12)
        Me.TableLayoutPanel.Controls.Add(Me.Label20, 0, 13)
        Me.TableLayoutPanel.Controls.Add(Me.lblWindowsPlatform, 1, 13)
        Me.TableLayoutPanel.Controls.Add(Me.Label10, 0, 6)
        Me.TableLayoutPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel.Location = New System.Drawing.Point(12, 65)
        Me.TableLayoutPanel.Name = "TableLayoutPanel"
        Me.TableLayoutPanel.RowCount = 14
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(505, 281)
        Me.TableLayoutPanel.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 17)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Version Date:"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(170, 20)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(46, 17)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Version:"
        '
        'lblProgramName
        '
        Me.lblProgramName.AutoSize = True
        Me.lblProgramName.Location = New System.Drawing.Point(170, 0)
        Me.lblProgramName.Name = "lblProgramName"
        Me.lblProgramName.Size = New System.Drawing.Size(46, 17)
        Me.lblProgramName.TabIndex = 3
        Me.lblProgramName.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Program Name:"
        '
        'lblVersionDate
        '
        Me.lblVersionDate.AutoSize = True
        Me.lblVersionDate.Location = New System.Drawing.Point(170, 40)
        Me.lblVersionDate.Name = "lblVersionDate"
        Me.lblVersionDate.Size = New System.Drawing.Size(46, 17)
        Me.lblVersionDate.TabIndex = 7
        Me.lblVersionDate.Text = "Label6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 17)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Edition:"
        '
        'lblEdition
        '
        Me.lblEdition.AutoSize = True
        Me.lblEdition.Location = New System.Drawing.Point(170, 80)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.Size = New System.Drawing.Size(46, 17)
        Me.lblEdition.TabIndex = 9
        Me.lblEdition.Text = "Label8"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 17)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Serial Number:"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Location = New System.Drawing.Point(170, 100)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(53, 17)
        Me.lblSerialNumber.TabIndex = 12
        Me.lblSerialNumber.Text = "Label11"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 17)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "System Code:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 17)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Activation:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 180)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 17)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Service Plan Number:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 17)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Service Plan Expires:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 220)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(137, 17)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Service Plan Days Left:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 17)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Install Time:"
        '
        'lblInstallTime
        '
        Me.lblInstallTime.AutoSize = True
        Me.lblInstallTime.Location = New System.Drawing.Point(170, 60)
        Me.lblInstallTime.Name = "lblInstallTime"
        Me.lblInstallTime.Size = New System.Drawing.Size(53, 17)
        Me.lblInstallTime.TabIndex = 23
        Me.lblInstallTime.Text = "Label22"
        '
        'lblFairName
        '
        Me.lblFairName.AutoSize = True
        Me.lblFairName.Location = New System.Drawing.Point(170, 120)
        Me.lblFairName.Name = "lblFairName"
        Me.lblFairName.Size = New System.Drawing.Size(53, 17)
        Me.lblFairName.TabIndex = 24
        Me.lblFairName.Text = "Label23"
        '
        'lblSystemCode
        '
        Me.lblSystemCode.AutoSize = True
        Me.lblSystemCode.Location = New System.Drawing.Point(170, 140)
        Me.lblSystemCode.Name = "lblSystemCode"
        Me.lblSystemCode.Size = New System.Drawing.Size(53, 17)
        Me.lblSystemCode.TabIndex = 25
        Me.lblSystemCode.Text = "Label24"
        '
        'lblActivation
        '
        Me.lblActivation.AutoSize = True
        Me.lblActivation.Location = New System.Drawing.Point(170, 160)
        Me.lblActivation.Name = "lblActivation"
        Me.lblActivation.Size = New System.Drawing.Size(53, 17)
        Me.lblActivation.TabIndex = 26
        Me.lblActivation.Text = "Label25"
        '
        'lblServicePlanNumber
        '
        Me.lblServicePlanNumber.AutoSize = True
        Me.lblServicePlanNumber.Location = New System.Drawing.Point(170, 180)
        Me.lblServicePlanNumber.Name = "lblServicePlanNumber"
        Me.lblServicePlanNumber.Size = New System.Drawing.Size(53, 17)
        Me.lblServicePlanNumber.TabIndex = 27
        Me.lblServicePlanNumber.Text = "Label26"
        '
        'lblServicePlanExpires
        '
        Me.lblServicePlanExpires.AutoSize = True
        Me.lblServicePlanExpires.Location = New System.Drawing.Point(170, 200)
        Me.lblServicePlanExpires.Name = "lblServicePlanExpires"
        Me.lblServicePlanExpires.Size = New System.Drawing.Size(53, 17)
        Me.lblServicePlanExpires.TabIndex = 28
        Me.lblServicePlanExpires.Text = "Label27"
        '
        'lblServicePlanDaysLeft
        '
        Me.lblServicePlanDaysLeft.AutoSize = True
        Me.lblServicePlanDaysLeft.Location = New System.Drawing.Point(170, 220)
        Me.lblServicePlanDaysLeft.Name = "lblServicePlanDaysLeft"
        Me.lblServicePlanDaysLeft.Size = New System.Drawing.Size(53, 17)
        Me.lblServicePlanDaysLeft.TabIndex = 29
        Me.lblServicePlanDaysLeft.Text = "Label28"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 240)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 17)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Windows Version:"
        '
        'lblWindowsVersion
        '
        Me.lblWindowsVersion.AutoSize = True
        Me.lblWindowsVersion.Location = New System.Drawing.Point(170, 240)
        Me.lblWindowsVersion.Name = "lblWindowsVersion"
        Me.lblWindowsVersion.Size = New System.Drawing.Size(53, 17)
        Me.lblWindowsVersion.TabIndex = 32
        Me.lblWindowsVersion.Text = "Label31"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 260)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 17)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "Memory (RAM):"
        '
        'lblWindowsPlatform
        '
        Me.lblWindowsPlatform.AutoSize = True
        Me.lblWindowsPlatform.Location = New System.Drawing.Point(170, 260)
        Me.lblWindowsPlatform.Name = "lblWindowsPlatform"
        Me.lblWindowsPlatform.Size = New System.Drawing.Size(53, 17)
        Me.lblWindowsPlatform.TabIndex = 33
        Me.lblWindowsPlatform.Text = "Label32"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 17)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Registered To:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(15, 346)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(161, 17)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Current Data File Location:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(15, 366)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(163, 17)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Microsoft Access Location:"
        '
        'lblCurrentDataFileLocation
        '
        Me.lblCurrentDataFileLocation.AutoSize = True
        Me.lblCurrentDataFileLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentDataFileLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentDataFileLocation.ForeColor = System.Drawing.Color.White
        Me.lblCurrentDataFileLocation.Location = New System.Drawing.Point(182, 346)
        Me.lblCurrentDataFileLocation.Name = "lblCurrentDataFileLocation"
        Me.lblCurrentDataFileLocation.Size = New System.Drawing.Size(53, 17)
        Me.lblCurrentDataFileLocation.TabIndex = 30
        Me.lblCurrentDataFileLocation.Text = "Label29"
        '
        'lblMicrosoftAccessLocation
        '
        Me.lblMicrosoftAccessLocation.AutoSize = True
        Me.lblMicrosoftAccessLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblMicrosoftAccessLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicrosoftAccessLocation.ForeColor = System.Drawing.Color.White
        Me.lblMicrosoftAccessLocation.Location = New System.Drawing.Point(182, 366)
        Me.lblMicrosoftAccessLocation.Name = "lblMicrosoftAccessLocation"
        Me.lblMicrosoftAccessLocation.Size = New System.Drawing.Size(53, 17)
        Me.lblMicrosoftAccessLocation.TabIndex = 31
        Me.lblMicrosoftAccessLocation.Text = "Label30"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImageLocation = ""
        Me.PictureBox1.Location = New System.Drawing.Point(513, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(107, 109)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImageLocation = ""
        Me.PictureBox2.Location = New System.Drawing.Point(7, -10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(440, 69)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 402)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(643, 90)
        Me.Panel1.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label4.Location = New System.Drawing.Point(229, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "© Example Vendor Inc.  All rights reserved."
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(554, 63)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(617, 44)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.UseWaitCursor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(513, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 57)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Example Vendor Inc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PO Box 1000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sampletown, ST 00000"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(513, 182)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(111, 13)
        Me.LinkLabel1.TabIndex = 36
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.vendor-site.example"
        '
        'AboutBox1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(642, 490)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblCurrentDataFileLocation)
        Me.Controls.Add(Me.lblMicrosoftAccessLocation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ShoWorks 2016 Info"
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblProgramName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVersionDate As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblEdition As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblInstallTime As System.Windows.Forms.Label
    Friend WithEvents lblFairName As System.Windows.Forms.Label
    Friend WithEvents lblSystemCode As System.Windows.Forms.Label
    Friend WithEvents lblActivation As System.Windows.Forms.Label
    Friend WithEvents lblServicePlanNumber As System.Windows.Forms.Label
    Friend WithEvents lblServicePlanExpires As System.Windows.Forms.Label
    Friend WithEvents lblServicePlanDaysLeft As System.Windows.Forms.Label
    Friend WithEvents lblCurrentDataFileLocation As System.Windows.Forms.Label
    Friend WithEvents lblMicrosoftAccessLocation As System.Windows.Forms.Label
    Friend WithEvents lblWindowsVersion As System.Windows.Forms.Label
    Friend WithEvents lblWindowsPlatform As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
