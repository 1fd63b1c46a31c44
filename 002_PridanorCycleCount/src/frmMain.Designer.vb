<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tmrReaderStartupExpire = New System.Windows.Forms.Timer(Me.components)
        Me.tmrGetDataFromCore = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFlash = New System.Windows.Forms.Timer(Me.components)
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.picDigital_IOStatus = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picRFIDStatus3 = New System.Windows.Forms.PictureBox()
        Me.picRFIDStatus1 = New System.Windows.Forms.PictureBox()
        Me.lblRFIDStatus1 = New System.Windows.Forms.Label()
        Me.picCoreStatus = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.picRFIDStatus2 = New System.Windows.Forms.PictureBox()
        Me.tlpAntennas = New System.Windows.Forms.TableLayoutPanel()
        Me.picAnt01 = New System.Windows.Forms.PictureBox()
        Me.picAnt02 = New System.Windows.Forms.PictureBox()
        Me.picAnt03 = New System.Windows.Forms.PictureBox()
        Me.picAnt04 = New System.Windows.Forms.PictureBox()
        Me.picAnt05 = New System.Windows.Forms.PictureBox()
        Me.picAnt06 = New System.Windows.Forms.PictureBox()
        Me.picAnt07 = New System.Windows.Forms.PictureBox()
        Me.picAnt08 = New System.Windows.Forms.PictureBox()
        Me.picAnt09 = New System.Windows.Forms.PictureBox()
        Me.picAnt10 = New System.Windows.Forms.PictureBox()
        Me.lblAntenna = New System.Windows.Forms.Label()
        Me.btnPause = New System.Windows.Forms.Button()
        Me.btnSync = New System.Windows.Forms.Button()
        Me.lblCurrentState = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblCurrBay = New System.Windows.Forms.Label()
        Me.tlpInputs = New System.Windows.Forms.TableLayoutPanel()
        Me.picInput01 = New System.Windows.Forms.PictureBox()
        Me.picInput02 = New System.Windows.Forms.PictureBox()
        Me.picInput03 = New System.Windows.Forms.PictureBox()
        Me.picInput04 = New System.Windows.Forms.PictureBox()
        Me.picInput05 = New System.Windows.Forms.PictureBox()
        Me.picInput06 = New System.Windows.Forms.PictureBox()
        Me.picInput07 = New System.Windows.Forms.PictureBox()
        Me.picInput08 = New System.Windows.Forms.PictureBox()
        Me.picInput09 = New System.Windows.Forms.PictureBox()
        Me.picInput10 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnOpenCycleCnt = New System.Windows.Forms.Button()
        Me.gbxStats = New System.Windows.Forms.GroupBox()
        Me.lblCCOpened = New System.Windows.Forms.Label()
        Me.lblBaysTotal = New System.Windows.Forms.Label()
        Me.lblBaysCntd = New System.Windows.Forms.Label()
        Me.lblAislesCntd = New System.Windows.Forms.Label()
        Me.lblAislesTotal = New System.Windows.Forms.Label()
        Me.tlpPallets = New System.Windows.Forms.TableLayoutPanel()
        Me.lvwL2 = New System.Windows.Forms.ListView()
        Me.lvwL3 = New System.Windows.Forms.ListView()
        Me.lvwL5 = New System.Windows.Forms.ListView()
        Me.lvwL4 = New System.Windows.Forms.ListView()
        Me.lvwL1 = New System.Windows.Forms.ListView()
        Me.picNAPEXLogo = New System.Windows.Forms.PictureBox()
        Me.picCustLogo = New System.Windows.Forms.PictureBox()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.imgPallet = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLvlA = New System.Windows.Forms.Label()
        Me.lblLvlB = New System.Windows.Forms.Label()
        Me.lblLvlC = New System.Windows.Forms.Label()
        Me.lblLvlD = New System.Windows.Forms.Label()
        Me.lblLvlE = New System.Windows.Forms.Label()
        Me.pnlMessage = New System.Windows.Forms.Panel()
        Me.lblPanelMsg = New System.Windows.Forms.Label()
        Me.DsGalaxyTrack = New Pridanor.CycleCount.dsGalaxyTrack()
        Me.CycleCountDetlBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CycleCountDetlTableAdapter = New Pridanor.CycleCount.dsGalaxyTrackTableAdapters.CycleCountDetlTableAdapter()
        Me.cmsMenu.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.picDigital_IOStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRFIDStatus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRFIDStatus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCoreStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRFIDStatus2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpAntennas.SuspendLayout()
        CType(Me.picAnt01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnt10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpInputs.SuspendLayout()
        CType(Me.picInput01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxStats.SuspendLayout()
        Me.tlpPallets.SuspendLayout()
        CType(Me.picNAPEXLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCustLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMessage.SuspendLayout()
        CType(Me.DsGalaxyTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CycleCountDetlBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrReaderStartupExpire
        '
        Me.tmrReaderStartupExpire.Interval = 15000
        '
        'tmrGetDataFromCore
        '
        Me.tmrGetDataFromCore.Interval = 10000
        '
        'tmrFlash
        '
        Me.tmrFlash.Interval = 500
        '
        'cmsMenu
        '
        Me.cmsMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.mnuSep1, Me.mnuExit})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(167, 78)
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(166, 34)
        Me.mnuOptions.Text = "Options"
        '
        'mnuSep1
        '
        Me.mnuSep1.Name = "mnuSep1"
        Me.mnuSep1.Size = New System.Drawing.Size(163, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(166, 34)
        Me.mnuExit.Text = "Exit"
        '
        'lblLine
        '
        Me.lblLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine.BackColor = System.Drawing.Color.Transparent
        Me.lblLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine.Location = New System.Drawing.Point(295, 1)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(718, 76)
        Me.lblLine.TabIndex = 72
        Me.lblLine.Tag = ""
        Me.lblLine.Text = "Main Line"
        Me.lblLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 10
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.picDigital_IOStatus, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label1, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.picRFIDStatus3, 9, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.picRFIDStatus1, 5, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblRFIDStatus1, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.picCoreStatus, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label4, 8, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label2, 6, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label28, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.picRFIDStatus2, 7, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(1, 673)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1114, 73)
        Me.TableLayoutPanel5.TabIndex = 73
        '
        'picDigital_IOStatus
        '
        Me.picDigital_IOStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picDigital_IOStatus.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picDigital_IOStatus.Location = New System.Drawing.Point(337, 4)
        Me.picDigital_IOStatus.Name = "picDigital_IOStatus"
        Me.picDigital_IOStatus.Size = New System.Drawing.Size(104, 65)
        Me.picDigital_IOStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDigital_IOStatus.TabIndex = 30
        Me.picDigital_IOStatus.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(226, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 71)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Digital I/O"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRFIDStatus3
        '
        Me.picRFIDStatus3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRFIDStatus3.Image = CType(resources.GetObject("picRFIDStatus3.Image"), System.Drawing.Image)
        Me.picRFIDStatus3.Location = New System.Drawing.Point(1003, 4)
        Me.picRFIDStatus3.Name = "picRFIDStatus3"
        Me.picRFIDStatus3.Size = New System.Drawing.Size(107, 65)
        Me.picRFIDStatus3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRFIDStatus3.TabIndex = 28
        Me.picRFIDStatus3.TabStop = False
        '
        'picRFIDStatus1
        '
        Me.picRFIDStatus1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRFIDStatus1.Image = CType(resources.GetObject("picRFIDStatus1.Image"), System.Drawing.Image)
        Me.picRFIDStatus1.InitialImage = Nothing
        Me.picRFIDStatus1.Location = New System.Drawing.Point(559, 4)
        Me.picRFIDStatus1.Name = "picRFIDStatus1"
        Me.picRFIDStatus1.Size = New System.Drawing.Size(104, 65)
        Me.picRFIDStatus1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRFIDStatus1.TabIndex = 27
        Me.picRFIDStatus1.TabStop = False
        '
        'lblRFIDStatus1
        '
        Me.lblRFIDStatus1.AutoSize = True
        Me.lblRFIDStatus1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRFIDStatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFIDStatus1.Location = New System.Drawing.Point(448, 1)
        Me.lblRFIDStatus1.Name = "lblRFIDStatus1"
        Me.lblRFIDStatus1.Size = New System.Drawing.Size(104, 71)
        Me.lblRFIDStatus1.TabIndex = 26
        Me.lblRFIDStatus1.Text = "RFID 1"
        Me.lblRFIDStatus1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCoreStatus
        '
        Me.picCoreStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picCoreStatus.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picCoreStatus.Location = New System.Drawing.Point(115, 4)
        Me.picCoreStatus.Name = "picCoreStatus"
        Me.picCoreStatus.Size = New System.Drawing.Size(104, 65)
        Me.picCoreStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picCoreStatus.TabIndex = 25
        Me.picCoreStatus.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(892, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 71)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "RFID 3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(670, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 71)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "RFID 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 71)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "Core Comm"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRFIDStatus2
        '
        Me.picRFIDStatus2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRFIDStatus2.Image = CType(resources.GetObject("picRFIDStatus2.Image"), System.Drawing.Image)
        Me.picRFIDStatus2.InitialImage = Nothing
        Me.picRFIDStatus2.Location = New System.Drawing.Point(781, 4)
        Me.picRFIDStatus2.Name = "picRFIDStatus2"
        Me.picRFIDStatus2.Size = New System.Drawing.Size(104, 65)
        Me.picRFIDStatus2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picRFIDStatus2.TabIndex = 19
        Me.picRFIDStatus2.TabStop = False
        '
        'tlpAntennas
        '
        Me.tlpAntennas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpAntennas.ColumnCount = 1
        Me.tlpAntennas.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAntennas.Controls.Add(Me.picAnt01, 0, 9)
        Me.tlpAntennas.Controls.Add(Me.picAnt02, 0, 8)
        Me.tlpAntennas.Controls.Add(Me.picAnt03, 0, 7)
        Me.tlpAntennas.Controls.Add(Me.picAnt04, 0, 6)
        Me.tlpAntennas.Controls.Add(Me.picAnt05, 0, 5)
        Me.tlpAntennas.Controls.Add(Me.picAnt06, 0, 4)
        Me.tlpAntennas.Controls.Add(Me.picAnt07, 0, 3)
        Me.tlpAntennas.Controls.Add(Me.picAnt08, 0, 2)
        Me.tlpAntennas.Controls.Add(Me.picAnt09, 0, 1)
        Me.tlpAntennas.Controls.Add(Me.picAnt10, 0, 0)
        Me.tlpAntennas.Location = New System.Drawing.Point(1180, 159)
        Me.tlpAntennas.Name = "tlpAntennas"
        Me.tlpAntennas.RowCount = 10
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAntennas.Size = New System.Drawing.Size(75, 650)
        Me.tlpAntennas.TabIndex = 74
        '
        'picAnt01
        '
        Me.picAnt01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt01.Image = CType(resources.GetObject("picAnt01.Image"), System.Drawing.Image)
        Me.picAnt01.Location = New System.Drawing.Point(3, 588)
        Me.picAnt01.Name = "picAnt01"
        Me.picAnt01.Size = New System.Drawing.Size(69, 59)
        Me.picAnt01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt01.TabIndex = 9
        Me.picAnt01.TabStop = False
        '
        'picAnt02
        '
        Me.picAnt02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt02.Image = CType(resources.GetObject("picAnt02.Image"), System.Drawing.Image)
        Me.picAnt02.Location = New System.Drawing.Point(3, 523)
        Me.picAnt02.Name = "picAnt02"
        Me.picAnt02.Size = New System.Drawing.Size(69, 59)
        Me.picAnt02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt02.TabIndex = 8
        Me.picAnt02.TabStop = False
        '
        'picAnt03
        '
        Me.picAnt03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt03.Image = CType(resources.GetObject("picAnt03.Image"), System.Drawing.Image)
        Me.picAnt03.Location = New System.Drawing.Point(3, 458)
        Me.picAnt03.Name = "picAnt03"
        Me.picAnt03.Size = New System.Drawing.Size(69, 59)
        Me.picAnt03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt03.TabIndex = 7
        Me.picAnt03.TabStop = False
        '
        'picAnt04
        '
        Me.picAnt04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt04.Image = CType(resources.GetObject("picAnt04.Image"), System.Drawing.Image)
        Me.picAnt04.Location = New System.Drawing.Point(3, 393)
        Me.picAnt04.Name = "picAnt04"
        Me.picAnt04.Size = New System.Drawing.Size(69, 59)
        Me.picAnt04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt04.TabIndex = 6
        Me.picAnt04.TabStop = False
        '
        'picAnt05
        '
        Me.picAnt05.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt05.Image = CType(resources.GetObject("picAnt05.Image"), System.Drawing.Image)
        Me.picAnt05.Location = New System.Drawing.Point(3, 328)
        Me.picAnt05.Name = "picAnt05"
        Me.picAnt05.Size = New System.Drawing.Size(69, 59)
        Me.picAnt05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt05.TabIndex = 5
        Me.picAnt05.TabStop = False
        '
        'picAnt06
        '
        Me.picAnt06.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt06.Image = CType(resources.GetObject("picAnt06.Image"), System.Drawing.Image)
        Me.picAnt06.Location = New System.Drawing.Point(3, 263)
        Me.picAnt06.Name = "picAnt06"
        Me.picAnt06.Size = New System.Drawing.Size(69, 59)
        Me.picAnt06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt06.TabIndex = 4
        Me.picAnt06.TabStop = False
        '
        'picAnt07
        '
        Me.picAnt07.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt07.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picAnt07.Location = New System.Drawing.Point(3, 198)
        Me.picAnt07.Name = "picAnt07"
        Me.picAnt07.Size = New System.Drawing.Size(69, 59)
        Me.picAnt07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt07.TabIndex = 3
        Me.picAnt07.TabStop = False
        '
        'picAnt08
        '
        Me.picAnt08.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt08.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picAnt08.Location = New System.Drawing.Point(3, 133)
        Me.picAnt08.Name = "picAnt08"
        Me.picAnt08.Size = New System.Drawing.Size(69, 59)
        Me.picAnt08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt08.TabIndex = 2
        Me.picAnt08.TabStop = False
        '
        'picAnt09
        '
        Me.picAnt09.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt09.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picAnt09.Location = New System.Drawing.Point(3, 68)
        Me.picAnt09.Name = "picAnt09"
        Me.picAnt09.Size = New System.Drawing.Size(69, 59)
        Me.picAnt09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAnt09.TabIndex = 1
        Me.picAnt09.TabStop = False
        '
        'picAnt10
        '
        Me.picAnt10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAnt10.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picAnt10.Location = New System.Drawing.Point(3, 3)
        Me.picAnt10.Name = "picAnt10"
        Me.picAnt10.Size = New System.Drawing.Size(69, 59)
        Me.picAnt10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAnt10.TabIndex = 0
        Me.picAnt10.TabStop = False
        '
        'lblAntenna
        '
        Me.lblAntenna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAntenna.AutoSize = True
        Me.lblAntenna.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAntenna.Location = New System.Drawing.Point(1172, 132)
        Me.lblAntenna.Name = "lblAntenna"
        Me.lblAntenna.Size = New System.Drawing.Size(90, 24)
        Me.lblAntenna.TabIndex = 75
        Me.lblAntenna.Text = "Antenna"
        '
        'btnPause
        '
        Me.btnPause.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPause.Location = New System.Drawing.Point(10, 213)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(162, 77)
        Me.btnPause.TabIndex = 76
        Me.btnPause.Text = "Pause"
        Me.btnPause.UseVisualStyleBackColor = False
        '
        'btnSync
        '
        Me.btnSync.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSync.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSync.Location = New System.Drawing.Point(10, 308)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(162, 77)
        Me.btnSync.TabIndex = 77
        Me.btnSync.Text = "Sync"
        Me.btnSync.UseVisualStyleBackColor = False
        '
        'lblCurrentState
        '
        Me.lblCurrentState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentState.BackColor = System.Drawing.Color.LightPink
        Me.lblCurrentState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentState.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentState.Location = New System.Drawing.Point(5, 601)
        Me.lblCurrentState.Name = "lblCurrentState"
        Me.lblCurrentState.Size = New System.Drawing.Size(178, 65)
        Me.lblCurrentState.TabIndex = 78
        Me.lblCurrentState.Text = "State"
        Me.lblCurrentState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.BackColor = System.Drawing.Color.LightGray
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(225, 598)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(872, 62)
        Me.lblMessage.TabIndex = 79
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrBay
        '
        Me.lblCurrBay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrBay.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrBay.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrBay.Location = New System.Drawing.Point(295, 80)
        Me.lblCurrBay.Name = "lblCurrBay"
        Me.lblCurrBay.Size = New System.Drawing.Size(718, 76)
        Me.lblCurrBay.TabIndex = 80
        Me.lblCurrBay.Tag = "Current Bay:  {0}"
        Me.lblCurrBay.Text = "Bay"
        Me.lblCurrBay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpInputs
        '
        Me.tlpInputs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpInputs.ColumnCount = 1
        Me.tlpInputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpInputs.Controls.Add(Me.picInput01, 0, 9)
        Me.tlpInputs.Controls.Add(Me.picInput02, 0, 8)
        Me.tlpInputs.Controls.Add(Me.picInput03, 0, 7)
        Me.tlpInputs.Controls.Add(Me.picInput04, 0, 6)
        Me.tlpInputs.Controls.Add(Me.picInput05, 0, 5)
        Me.tlpInputs.Controls.Add(Me.picInput06, 0, 4)
        Me.tlpInputs.Controls.Add(Me.picInput07, 0, 3)
        Me.tlpInputs.Controls.Add(Me.picInput08, 0, 2)
        Me.tlpInputs.Controls.Add(Me.picInput09, 0, 1)
        Me.tlpInputs.Controls.Add(Me.picInput10, 0, 0)
        Me.tlpInputs.Location = New System.Drawing.Point(1090, 159)
        Me.tlpInputs.Name = "tlpInputs"
        Me.tlpInputs.RowCount = 10
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpInputs.Size = New System.Drawing.Size(75, 650)
        Me.tlpInputs.TabIndex = 81
        '
        'picInput01
        '
        Me.picInput01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput01.Image = CType(resources.GetObject("picInput01.Image"), System.Drawing.Image)
        Me.picInput01.Location = New System.Drawing.Point(3, 588)
        Me.picInput01.Name = "picInput01"
        Me.picInput01.Size = New System.Drawing.Size(69, 59)
        Me.picInput01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput01.TabIndex = 9
        Me.picInput01.TabStop = False
        '
        'picInput02
        '
        Me.picInput02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput02.Image = CType(resources.GetObject("picInput02.Image"), System.Drawing.Image)
        Me.picInput02.Location = New System.Drawing.Point(3, 523)
        Me.picInput02.Name = "picInput02"
        Me.picInput02.Size = New System.Drawing.Size(69, 59)
        Me.picInput02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput02.TabIndex = 8
        Me.picInput02.TabStop = False
        '
        'picInput03
        '
        Me.picInput03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput03.Image = CType(resources.GetObject("picInput03.Image"), System.Drawing.Image)
        Me.picInput03.Location = New System.Drawing.Point(3, 458)
        Me.picInput03.Name = "picInput03"
        Me.picInput03.Size = New System.Drawing.Size(69, 59)
        Me.picInput03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput03.TabIndex = 7
        Me.picInput03.TabStop = False
        '
        'picInput04
        '
        Me.picInput04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput04.Image = CType(resources.GetObject("picInput04.Image"), System.Drawing.Image)
        Me.picInput04.Location = New System.Drawing.Point(3, 393)
        Me.picInput04.Name = "picInput04"
        Me.picInput04.Size = New System.Drawing.Size(69, 59)
        Me.picInput04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput04.TabIndex = 6
        Me.picInput04.TabStop = False
        '
        'picInput05
        '
        Me.picInput05.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput05.Image = CType(resources.GetObject("picInput05.Image"), System.Drawing.Image)
        Me.picInput05.Location = New System.Drawing.Point(3, 328)
        Me.picInput05.Name = "picInput05"
        Me.picInput05.Size = New System.Drawing.Size(69, 59)
        Me.picInput05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput05.TabIndex = 5
        Me.picInput05.TabStop = False
        '
        'picInput06
        '
        Me.picInput06.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput06.Image = CType(resources.GetObject("picInput06.Image"), System.Drawing.Image)
        Me.picInput06.Location = New System.Drawing.Point(3, 263)
        Me.picInput06.Name = "picInput06"
        Me.picInput06.Size = New System.Drawing.Size(69, 59)
        Me.picInput06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput06.TabIndex = 4
        Me.picInput06.TabStop = False
        '
        'picInput07
        '
        Me.picInput07.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput07.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picInput07.Location = New System.Drawing.Point(3, 198)
        Me.picInput07.Name = "picInput07"
        Me.picInput07.Size = New System.Drawing.Size(69, 59)
        Me.picInput07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput07.TabIndex = 3
        Me.picInput07.TabStop = False
        '
        'picInput08
        '
        Me.picInput08.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput08.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picInput08.Location = New System.Drawing.Point(3, 133)
        Me.picInput08.Name = "picInput08"
        Me.picInput08.Size = New System.Drawing.Size(69, 59)
        Me.picInput08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput08.TabIndex = 2
        Me.picInput08.TabStop = False
        '
        'picInput09
        '
        Me.picInput09.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput09.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picInput09.Location = New System.Drawing.Point(3, 68)
        Me.picInput09.Name = "picInput09"
        Me.picInput09.Size = New System.Drawing.Size(69, 59)
        Me.picInput09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInput09.TabIndex = 1
        Me.picInput09.TabStop = False
        '
        'picInput10
        '
        Me.picInput10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInput10.Image = My.Resources.No_Border_bullet_ball_glass_red_Large
        Me.picInput10.Location = New System.Drawing.Point(3, 3)
        Me.picInput10.Name = "picInput10"
        Me.picInput10.Size = New System.Drawing.Size(69, 59)
        Me.picInput10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInput10.TabIndex = 0
        Me.picInput10.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1045, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 24)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Digital Inputs"
        '
        'btnOpenCycleCnt
        '
        Me.btnOpenCycleCnt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOpenCycleCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenCycleCnt.Location = New System.Drawing.Point(10, 115)
        Me.btnOpenCycleCnt.Name = "btnOpenCycleCnt"
        Me.btnOpenCycleCnt.Size = New System.Drawing.Size(162, 77)
        Me.btnOpenCycleCnt.TabIndex = 83
        Me.btnOpenCycleCnt.Text = "Open Cycle Count"
        Me.btnOpenCycleCnt.UseVisualStyleBackColor = False
        '
        'gbxStats
        '
        Me.gbxStats.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxStats.Controls.Add(Me.lblCCOpened)
        Me.gbxStats.Controls.Add(Me.lblBaysTotal)
        Me.gbxStats.Controls.Add(Me.lblBaysCntd)
        Me.gbxStats.Controls.Add(Me.lblAislesCntd)
        Me.gbxStats.Controls.Add(Me.lblAislesTotal)
        Me.gbxStats.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxStats.Location = New System.Drawing.Point(5, 321)
        Me.gbxStats.Name = "gbxStats"
        Me.gbxStats.Size = New System.Drawing.Size(195, 220)
        Me.gbxStats.TabIndex = 84
        Me.gbxStats.TabStop = False
        Me.gbxStats.Text = "CycleCount Stats"
        '
        'lblCCOpened
        '
        Me.lblCCOpened.AutoSize = True
        Me.lblCCOpened.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCOpened.Location = New System.Drawing.Point(6, 37)
        Me.lblCCOpened.Name = "lblCCOpened"
        Me.lblCCOpened.Size = New System.Drawing.Size(78, 20)
        Me.lblCCOpened.TabIndex = 89
        Me.lblCCOpened.Tag = "CC Opened:  {0}"
        Me.lblCCOpened.Text = "dts opened"
        '
        'lblBaysTotal
        '
        Me.lblBaysTotal.AutoSize = True
        Me.lblBaysTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaysTotal.Location = New System.Drawing.Point(6, 145)
        Me.lblBaysTotal.Name = "lblBaysTotal"
        Me.lblBaysTotal.Size = New System.Drawing.Size(91, 20)
        Me.lblBaysTotal.TabIndex = 88
        Me.lblBaysTotal.Tag = "Bays in Aisle:  {0}"
        Me.lblBaysTotal.Text = "total bays"
        '
        'lblBaysCntd
        '
        Me.lblBaysCntd.AutoSize = True
        Me.lblBaysCntd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaysCntd.Location = New System.Drawing.Point(6, 179)
        Me.lblBaysCntd.Name = "lblBaysCntd"
        Me.lblBaysCntd.Size = New System.Drawing.Size(117, 20)
        Me.lblBaysCntd.TabIndex = 87
        Me.lblBaysCntd.Tag = "Bays Counted:  {0}"
        Me.lblBaysCntd.Text = "# bays counted"
        '
        'lblAislesCntd
        '
        Me.lblAislesCntd.AutoSize = True
        Me.lblAislesCntd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAislesCntd.Location = New System.Drawing.Point(2, 110)
        Me.lblAislesCntd.Name = "lblAislesCntd"
        Me.lblAislesCntd.Size = New System.Drawing.Size(124, 20)
        Me.lblAislesCntd.TabIndex = 86
        Me.lblAislesCntd.Tag = "Aisles Counted:  {0}"
        Me.lblAislesCntd.Text = "# aisles counted"
        '
        'lblAislesTotal
        '
        Me.lblAislesTotal.AutoSize = True
        Me.lblAislesTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAislesTotal.Location = New System.Drawing.Point(6, 71)
        Me.lblAislesTotal.Name = "lblAislesTotal"
        Me.lblAislesTotal.Size = New System.Drawing.Size(98, 20)
        Me.lblAislesTotal.TabIndex = 85
        Me.lblAislesTotal.Tag = "Aisles Total:  {0}"
        Me.lblAislesTotal.Text = "total aisles"
        '
        'tlpPallets
        '
        Me.tlpPallets.ColumnCount = 1
        Me.tlpPallets.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPallets.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPallets.Controls.Add(Me.lvwL2, 0, 3)
        Me.tlpPallets.Controls.Add(Me.lvwL3, 0, 2)
        Me.tlpPallets.Controls.Add(Me.lvwL5, 0, 0)
        Me.tlpPallets.Controls.Add(Me.lvwL4, 0, 1)
        Me.tlpPallets.Controls.Add(Me.lvwL1, 0, 4)
        Me.tlpPallets.Location = New System.Drawing.Point(232, 159)
        Me.tlpPallets.Name = "tlpPallets"
        Me.tlpPallets.RowCount = 5
        Me.tlpPallets.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPallets.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPallets.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPallets.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPallets.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPallets.Size = New System.Drawing.Size(855, 650)
        Me.tlpPallets.TabIndex = 85
        '
        'lvwL2
        '
        Me.lvwL2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwL2.BackColor = System.Drawing.Color.LightCyan
        Me.lvwL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwL2.HideSelection = False
        Me.lvwL2.Location = New System.Drawing.Point(1, 391)
        Me.lvwL2.Margin = New System.Windows.Forms.Padding(1)
        Me.lvwL2.Name = "lvwL2"
        Me.lvwL2.Size = New System.Drawing.Size(853, 128)
        Me.lvwL2.TabIndex = 3
        Me.lvwL2.TileSize = New System.Drawing.Size(209, 44)
        Me.lvwL2.UseCompatibleStateImageBehavior = False
        Me.lvwL2.View = System.Windows.Forms.View.Tile
        '
        'lvwL3
        '
        Me.lvwL3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwL3.BackColor = System.Drawing.Color.LightCyan
        Me.lvwL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwL3.HideSelection = False
        Me.lvwL3.Location = New System.Drawing.Point(1, 261)
        Me.lvwL3.Margin = New System.Windows.Forms.Padding(1)
        Me.lvwL3.Name = "lvwL3"
        Me.lvwL3.Size = New System.Drawing.Size(853, 128)
        Me.lvwL3.TabIndex = 2
        Me.lvwL3.TileSize = New System.Drawing.Size(209, 44)
        Me.lvwL3.UseCompatibleStateImageBehavior = False
        Me.lvwL3.View = System.Windows.Forms.View.Tile
        '
        'lvwL5
        '
        Me.lvwL5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwL5.BackColor = System.Drawing.Color.LightCyan
        Me.lvwL5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwL5.HideSelection = False
        Me.lvwL5.Location = New System.Drawing.Point(1, 1)
        Me.lvwL5.Margin = New System.Windows.Forms.Padding(1)
        Me.lvwL5.Name = "lvwL5"
        Me.lvwL5.Size = New System.Drawing.Size(853, 128)
        Me.lvwL5.TabIndex = 0
        Me.lvwL5.TileSize = New System.Drawing.Size(209, 44)
        Me.lvwL5.UseCompatibleStateImageBehavior = False
        Me.lvwL5.View = System.Windows.Forms.View.Tile
        '
        'lvwL4
        '
        Me.lvwL4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwL4.BackColor = System.Drawing.Color.LightCyan
        Me.lvwL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwL4.HideSelection = False
        Me.lvwL4.Location = New System.Drawing.Point(1, 131)
        Me.lvwL4.Margin = New System.Windows.Forms.Padding(1)
        Me.lvwL4.Name = "lvwL4"
        Me.lvwL4.Size = New System.Drawing.Size(853, 128)
        Me.lvwL4.TabIndex = 1
        Me.lvwL4.TileSize = New System.Drawing.Size(209, 44)
        Me.lvwL4.UseCompatibleStateImageBehavior = False
        Me.lvwL4.View = System.Windows.Forms.View.Tile
        '
        'lvwL1
        '
        Me.lvwL1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwL1.BackColor = System.Drawing.Color.LightCyan
        Me.lvwL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwL1.HideSelection = False
        Me.lvwL1.Location = New System.Drawing.Point(1, 521)
        Me.lvwL1.Margin = New System.Windows.Forms.Padding(1)
        Me.lvwL1.Name = "lvwL1"
        Me.lvwL1.Size = New System.Drawing.Size(853, 128)
        Me.lvwL1.TabIndex = 4
        Me.lvwL1.TileSize = New System.Drawing.Size(209, 44)
        Me.lvwL1.UseCompatibleStateImageBehavior = False
        Me.lvwL1.View = System.Windows.Forms.View.Tile
        '
        'picNAPEXLogo
        '
        Me.picNAPEXLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picNAPEXLogo.Image = My.Resources._CURRENT___RenleTro_Logo
        Me.picNAPEXLogo.Location = New System.Drawing.Point(1062, 1)
        Me.picNAPEXLogo.Name = "picNAPEXLogo"
        Me.picNAPEXLogo.Size = New System.Drawing.Size(200, 94)
        Me.picNAPEXLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNAPEXLogo.TabIndex = 71
        Me.picNAPEXLogo.TabStop = False
        '
        'picCustLogo
        '
        Me.picCustLogo.Image = My.Resources.PridanorLogo
        Me.picCustLogo.Location = New System.Drawing.Point(1, 1)
        Me.picCustLogo.Name = "picCustLogo"
        Me.picCustLogo.Size = New System.Drawing.Size(254, 67)
        Me.picCustLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCustLogo.TabIndex = 70
        Me.picCustLogo.TabStop = False
        '
        'btnMenu
        '
        Me.btnMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu.Image = My.Resources.navigate_up
        Me.btnMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu.Location = New System.Drawing.Point(1121, 672)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnMenu.Size = New System.Drawing.Size(141, 73)
        Me.btnMenu.TabIndex = 69
        Me.btnMenu.Text = "Main &Menu"
        Me.btnMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMenu.UseVisualStyleBackColor = False
        '
        'imgPallet
        '
        Me.imgPallet.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgPallet.ImageSize = New System.Drawing.Size(48, 48)
        Me.imgPallet.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblLvlA
        '
        Me.lblLvlA.AutoSize = True
        Me.lblLvlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLvlA.Location = New System.Drawing.Point(204, 692)
        Me.lblLvlA.Name = "lblLvlA"
        Me.lblLvlA.Size = New System.Drawing.Size(32, 31)
        Me.lblLvlA.TabIndex = 86
        Me.lblLvlA.Text = "A:"
        '
        'lblLvlB
        '
        Me.lblLvlB.AutoSize = True
        Me.lblLvlB.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLvlB.Location = New System.Drawing.Point(206, 566)
        Me.lblLvlB.Name = "lblLvlB"
        Me.lblLvlB.Size = New System.Drawing.Size(32, 31)
        Me.lblLvlB.TabIndex = 87
        Me.lblLvlB.Text = "B:"
        '
        'lblLvlC
        '
        Me.lblLvlC.AutoSize = True
        Me.lblLvlC.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLvlC.Location = New System.Drawing.Point(206, 436)
        Me.lblLvlC.Name = "lblLvlC"
        Me.lblLvlC.Size = New System.Drawing.Size(34, 31)
        Me.lblLvlC.TabIndex = 88
        Me.lblLvlC.Text = "C:"
        '
        'lblLvlD
        '
        Me.lblLvlD.AutoSize = True
        Me.lblLvlD.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLvlD.Location = New System.Drawing.Point(206, 306)
        Me.lblLvlD.Name = "lblLvlD"
        Me.lblLvlD.Size = New System.Drawing.Size(34, 31)
        Me.lblLvlD.TabIndex = 89
        Me.lblLvlD.Text = "D:"
        '
        'lblLvlE
        '
        Me.lblLvlE.AutoSize = True
        Me.lblLvlE.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLvlE.Location = New System.Drawing.Point(208, 173)
        Me.lblLvlE.Name = "lblLvlE"
        Me.lblLvlE.Size = New System.Drawing.Size(32, 31)
        Me.lblLvlE.TabIndex = 90
        Me.lblLvlE.Text = "E:"
        '
        'pnlMessage
        '
        Me.pnlMessage.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMessage.Controls.Add(Me.lblPanelMsg)
        Me.pnlMessage.Location = New System.Drawing.Point(178, 74)
        Me.pnlMessage.Name = "pnlMessage"
        Me.pnlMessage.Size = New System.Drawing.Size(111, 79)
        Me.pnlMessage.TabIndex = 91
        '
        'lblPanelMsg
        '
        Me.lblPanelMsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPanelMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanelMsg.Location = New System.Drawing.Point(12, 11)
        Me.lblPanelMsg.Name = "lblPanelMsg"
        Me.lblPanelMsg.Size = New System.Drawing.Size(81, 53)
        Me.lblPanelMsg.TabIndex = 0
        Me.lblPanelMsg.Text = "message from DB"
        Me.lblPanelMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DsGalaxyTrack
        '
        Me.DsGalaxyTrack.DataSetName = "dsGalaxyTrack"
        Me.DsGalaxyTrack.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CycleCountDetlBindingSource
        '
        Me.CycleCountDetlBindingSource.DataMember = "CycleCountDetl"
        Me.CycleCountDetlBindingSource.DataSource = Me.DsGalaxyTrack
        '
        'CycleCountDetlTableAdapter
        '
        Me.CycleCountDetlTableAdapter.ClearBeforeFill = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SeaShell
        Me.ClientSize = New System.Drawing.Size(1264, 749)
        Me.Controls.Add(Me.pnlMessage)
        Me.Controls.Add(Me.lblLvlE)
        Me.Controls.Add(Me.lblLvlD)
        Me.Controls.Add(Me.lblLvlC)
        Me.Controls.Add(Me.lblLvlB)
        Me.Controls.Add(Me.lblLvlA)
        Me.Controls.Add(Me.tlpPallets)
        Me.Controls.Add(Me.gbxStats)
        Me.Controls.Add(Me.btnOpenCycleCnt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tlpInputs)
        Me.Controls.Add(Me.lblCurrBay)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblCurrentState)
        Me.Controls.Add(Me.btnSync)
        Me.Controls.Add(Me.btnPause)
        Me.Controls.Add(Me.lblAntenna)
        Me.Controls.Add(Me.tlpAntennas)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.picNAPEXLogo)
        Me.Controls.Add(Me.picCustLogo)
        Me.Controls.Add(Me.btnMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Main Executive Control"
        Me.cmsMenu.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.picDigital_IOStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRFIDStatus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRFIDStatus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCoreStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRFIDStatus2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpAntennas.ResumeLayout(False)
        CType(Me.picAnt01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnt10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpInputs.ResumeLayout(False)
        CType(Me.picInput01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxStats.ResumeLayout(False)
        Me.gbxStats.PerformLayout()
        Me.tlpPallets.ResumeLayout(False)
        CType(Me.picNAPEXLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCustLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMessage.ResumeLayout(False)
        CType(Me.DsGalaxyTrack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CycleCountDetlBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmrReaderStartupExpire As System.Windows.Forms.Timer
    Friend WithEvents tmrGetDataFromCore As System.Windows.Forms.Timer
    Friend WithEvents tmrFlash As System.Windows.Forms.Timer
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMenu As Button
    Friend WithEvents picCustLogo As PictureBox
    Friend WithEvents picNAPEXLogo As PictureBox
    Friend WithEvents lblLine As Label
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents picCoreStatus As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents picRFIDStatus2 As PictureBox
    Friend WithEvents picRFIDStatus1 As PictureBox
    Friend WithEvents lblRFIDStatus1 As Label
    Friend WithEvents tlpAntennas As TableLayoutPanel
    Friend WithEvents picAnt01 As PictureBox
    Friend WithEvents picAnt02 As PictureBox
    Friend WithEvents picAnt03 As PictureBox
    Friend WithEvents picAnt04 As PictureBox
    Friend WithEvents picAnt05 As PictureBox
    Friend WithEvents picAnt06 As PictureBox
    Friend WithEvents picAnt07 As PictureBox
    Friend WithEvents picAnt08 As PictureBox
    Friend WithEvents picAnt09 As PictureBox
    Friend WithEvents picAnt10 As PictureBox
    Friend WithEvents lblAntenna As Label
    Friend WithEvents btnPause As Button
    Friend WithEvents btnSync As Button
    Friend WithEvents lblCurrentState As Label
    Friend WithEvents lblMessage As Label
    Friend WithEvents picDigital_IOStatus As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents picRFIDStatus3 As PictureBox
    Friend WithEvents lblCurrBay As Label
    Friend WithEvents tlpInputs As TableLayoutPanel
    Friend WithEvents picInput01 As PictureBox
    Friend WithEvents picInput02 As PictureBox
    Friend WithEvents picInput03 As PictureBox
    Friend WithEvents picInput04 As PictureBox
    Friend WithEvents picInput05 As PictureBox
    Friend WithEvents picInput06 As PictureBox
    Friend WithEvents picInput07 As PictureBox
    Friend WithEvents picInput08 As PictureBox
    Friend WithEvents picInput09 As PictureBox
    Friend WithEvents picInput10 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnOpenCycleCnt As Button
    Friend WithEvents gbxStats As GroupBox
    Friend WithEvents lblCCOpened As Label
    Friend WithEvents lblBaysTotal As Label
    Friend WithEvents lblBaysCntd As Label
    Friend WithEvents lblAislesCntd As Label
    Friend WithEvents lblAislesTotal As Label
    Friend WithEvents tlpPallets As TableLayoutPanel
    Friend WithEvents DsGalaxyTrack As Pridanor.CycleCount.dsGalaxyTrack
    Friend WithEvents CycleCountDetlBindingSource As BindingSource
    Friend WithEvents CycleCountDetlTableAdapter As dsGalaxyTrackTableAdapters.CycleCountDetlTableAdapter
    Friend WithEvents lvwL5 As ListView
    Friend WithEvents lvwL1 As ListView
    Friend WithEvents lvwL2 As ListView
    Friend WithEvents lvwL3 As ListView
    Friend WithEvents lvwL4 As ListView
    Friend WithEvents imgPallet As ImageList
    Friend WithEvents lblLvlA As Label
    Friend WithEvents lblLvlB As Label
    Friend WithEvents lblLvlC As Label
    Friend WithEvents lblLvlD As Label
    Friend WithEvents lblLvlE As Label
    Friend WithEvents pnlMessage As Panel
    Friend WithEvents lblPanelMsg As Label
End Class
