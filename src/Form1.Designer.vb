Partial Class Form1
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
    Me.PBColor = New System.Windows.Forms.PictureBox
    Me.UDH = New System.Windows.Forms.NumericUpDown
    Me.UDS = New System.Windows.Forms.NumericUpDown
    Me.UDL = New System.Windows.Forms.NumericUpDown
    Me.UDB = New System.Windows.Forms.NumericUpDown
    Me.UDG = New System.Windows.Forms.NumericUpDown
    Me.UDR = New System.Windows.Forms.NumericUpDown
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.TrackL = New System.Windows.Forms.TrackBar
    Me.TrackS = New System.Windows.Forms.TrackBar
    Me.TrackH = New System.Windows.Forms.TrackBar
    Me.TrackB = New System.Windows.Forms.TrackBar
    Me.TrackG = New System.Windows.Forms.TrackBar
    Me.TrackR = New System.Windows.Forms.TrackBar
    Me.PicVLabelSat = New System.Windows.Forms.PictureBox
    Me.PicVLabelLum = New System.Windows.Forms.PictureBox
    Me.PicGrad = New System.Windows.Forms.PictureBox
    Me.pnlGradBase = New System.Windows.Forms.Panel
    Me.PicPointer = New System.Windows.Forms.PictureBox
    Me.PicPalette = New System.Windows.Forms.PictureBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.txtColor = New System.Windows.Forms.TextBox
    Me.TBCopy = New System.Windows.Forms.ToolBar
    Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
    Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
    Me.mnuCopyRGB = New System.Windows.Forms.MenuItem
    Me.mnuCopyHSL = New System.Windows.Forms.MenuItem
    Me.mnuCopyHTML = New System.Windows.Forms.MenuItem
    Me.mnuCopyInteger = New System.Windows.Forms.MenuItem
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.ChOnTop = New System.Windows.Forms.CheckBox
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.TabPage2 = New System.Windows.Forms.TabPage
    Me.LB = New System.Windows.Forms.ListBox
    Me.TBList = New System.Windows.Forms.ToolBar
    Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
    Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
    Me.lblScreen = New System.Windows.Forms.Label
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    CType(Me.PBColor, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UDH, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UDS, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UDL, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UDB, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UDG, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UDR, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    CType(Me.TrackL, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TrackS, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TrackH, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TrackB, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TrackG, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TrackR, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PicVLabelSat, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PicVLabelLum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PicGrad, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlGradBase.SuspendLayout()
    CType(Me.PicPointer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PicPalette, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabControl1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    Me.SuspendLayout()
    '
    'PBColor
    '
    Me.PBColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PBColor.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.PBColor.Location = New System.Drawing.Point(0, 279)
    Me.PBColor.Name = "PBColor"
    Me.PBColor.Size = New System.Drawing.Size(534, 20)
    Me.PBColor.TabIndex = 0
    Me.PBColor.TabStop = False
    '
    'UDH
    '
    Me.UDH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.UDH.Location = New System.Drawing.Point(120, 84)
    Me.UDH.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
    Me.UDH.Name = "UDH"
    Me.UDH.Size = New System.Drawing.Size(52, 20)
    Me.UDH.TabIndex = 1
    '
    'UDS
    '
    Me.UDS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.UDS.Location = New System.Drawing.Point(120, 108)
    Me.UDS.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
    Me.UDS.Name = "UDS"
    Me.UDS.Size = New System.Drawing.Size(52, 20)
    Me.UDS.TabIndex = 2
    '
    'UDL
    '
    Me.UDL.BackColor = System.Drawing.SystemColors.Window
    Me.UDL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.UDL.Location = New System.Drawing.Point(120, 132)
    Me.UDL.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
    Me.UDL.Name = "UDL"
    Me.UDL.Size = New System.Drawing.Size(52, 20)
    Me.UDL.TabIndex = 3
    '
    'UDB
    '
    Me.UDB.BackColor = System.Drawing.SystemColors.Window
    Me.UDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.UDB.Location = New System.Drawing.Point(120, 52)
    Me.UDB.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
    Me.UDB.Name = "UDB"
    Me.UDB.Size = New System.Drawing.Size(52, 20)
    Me.UDB.TabIndex = 6
    '
    'UDG
    '
    Me.UDG.BackColor = System.Drawing.SystemColors.Window
    Me.UDG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.UDG.Location = New System.Drawing.Point(120, 28)
    Me.UDG.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
    Me.UDG.Name = "UDG"
    Me.UDG.Size = New System.Drawing.Size(52, 20)
    Me.UDG.TabIndex = 5
    '
    'UDR
    '
    Me.UDR.BackColor = System.Drawing.SystemColors.Window
    Me.UDR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.UDR.Location = New System.Drawing.Point(120, 4)
    Me.UDR.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
    Me.UDR.Name = "UDR"
    Me.UDR.Size = New System.Drawing.Size(52, 20)
    Me.UDR.TabIndex = 4
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(4, 84)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(20, 16)
    Me.Label1.TabIndex = 7
    Me.Label1.Text = "H"
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(4, 108)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(20, 16)
    Me.Label2.TabIndex = 8
    Me.Label2.Text = "S"
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(4, 132)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(20, 16)
    Me.Label3.TabIndex = 9
    Me.Label3.Text = "L"
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(4, 6)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(20, 16)
    Me.Label4.TabIndex = 10
    Me.Label4.Text = "R"
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(4, 30)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(20, 16)
    Me.Label5.TabIndex = 11
    Me.Label5.Text = "G"
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(4, 54)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(20, 16)
    Me.Label6.TabIndex = 12
    Me.Label6.Text = "B"
    '
    'Timer1
    '
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.TrackL)
    Me.Panel1.Controls.Add(Me.TrackS)
    Me.Panel1.Controls.Add(Me.TrackH)
    Me.Panel1.Controls.Add(Me.TrackB)
    Me.Panel1.Controls.Add(Me.TrackG)
    Me.Panel1.Controls.Add(Me.TrackR)
    Me.Panel1.Controls.Add(Me.UDH)
    Me.Panel1.Controls.Add(Me.UDS)
    Me.Panel1.Controls.Add(Me.UDL)
    Me.Panel1.Controls.Add(Me.UDB)
    Me.Panel1.Controls.Add(Me.UDG)
    Me.Panel1.Controls.Add(Me.UDR)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.Label3)
    Me.Panel1.Controls.Add(Me.Label4)
    Me.Panel1.Controls.Add(Me.Label5)
    Me.Panel1.Controls.Add(Me.Label6)
    Me.Panel1.Location = New System.Drawing.Point(0, 8)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(176, 156)
    Me.Panel1.TabIndex = 16
    '
    'TrackL
    '
    Me.TrackL.AutoSize = False
    Me.TrackL.Location = New System.Drawing.Point(16, 136)
    Me.TrackL.Maximum = 240
    Me.TrackL.Name = "TrackL"
    Me.TrackL.Size = New System.Drawing.Size(100, 16)
    Me.TrackL.TabIndex = 18
    Me.TrackL.TickStyle = System.Windows.Forms.TickStyle.None
    '
    'TrackS
    '
    Me.TrackS.AutoSize = False
    Me.TrackS.Location = New System.Drawing.Point(16, 112)
    Me.TrackS.Maximum = 240
    Me.TrackS.Name = "TrackS"
    Me.TrackS.Size = New System.Drawing.Size(100, 16)
    Me.TrackS.TabIndex = 17
    Me.TrackS.TickStyle = System.Windows.Forms.TickStyle.None
    '
    'TrackH
    '
    Me.TrackH.AutoSize = False
    Me.TrackH.Location = New System.Drawing.Point(16, 88)
    Me.TrackH.Maximum = 240
    Me.TrackH.Name = "TrackH"
    Me.TrackH.Size = New System.Drawing.Size(100, 16)
    Me.TrackH.TabIndex = 16
    Me.TrackH.TickStyle = System.Windows.Forms.TickStyle.None
    '
    'TrackB
    '
    Me.TrackB.AutoSize = False
    Me.TrackB.Location = New System.Drawing.Point(16, 56)
    Me.TrackB.Maximum = 255
    Me.TrackB.Name = "TrackB"
    Me.TrackB.Size = New System.Drawing.Size(100, 16)
    Me.TrackB.TabIndex = 15
    Me.TrackB.TickStyle = System.Windows.Forms.TickStyle.None
    '
    'TrackG
    '
    Me.TrackG.AutoSize = False
    Me.TrackG.Location = New System.Drawing.Point(16, 32)
    Me.TrackG.Maximum = 255
    Me.TrackG.Name = "TrackG"
    Me.TrackG.Size = New System.Drawing.Size(100, 16)
    Me.TrackG.TabIndex = 14
    Me.TrackG.TickStyle = System.Windows.Forms.TickStyle.None
    '
    'TrackR
    '
    Me.TrackR.AutoSize = False
    Me.TrackR.Location = New System.Drawing.Point(16, 8)
    Me.TrackR.Maximum = 255
    Me.TrackR.Name = "TrackR"
    Me.TrackR.Size = New System.Drawing.Size(100, 16)
    Me.TrackR.TabIndex = 13
    Me.TrackR.TickStyle = System.Windows.Forms.TickStyle.None
    '
    'PicVLabelSat
    '
    Me.PicVLabelSat.Location = New System.Drawing.Point(208, 28)
    Me.PicVLabelSat.Name = "PicVLabelSat"
    Me.PicVLabelSat.Size = New System.Drawing.Size(18, 236)
    Me.PicVLabelSat.TabIndex = 35
    Me.PicVLabelSat.TabStop = False
    '
    'PicVLabelLum
    '
    Me.PicVLabelLum.Location = New System.Drawing.Point(504, 28)
    Me.PicVLabelLum.Name = "PicVLabelLum"
    Me.PicVLabelLum.Size = New System.Drawing.Size(18, 242)
    Me.PicVLabelLum.TabIndex = 34
    Me.PicVLabelLum.TabStop = False
    '
    'PicGrad
    '
    Me.PicGrad.BackColor = System.Drawing.Color.White
    Me.PicGrad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PicGrad.Location = New System.Drawing.Point(472, 28)
    Me.PicGrad.Name = "PicGrad"
    Me.PicGrad.Size = New System.Drawing.Size(17, 240)
    Me.PicGrad.TabIndex = 32
    Me.PicGrad.TabStop = False
    '
    'pnlGradBase
    '
    Me.pnlGradBase.Controls.Add(Me.PicPointer)
    Me.pnlGradBase.Location = New System.Drawing.Point(488, 20)
    Me.pnlGradBase.Name = "pnlGradBase"
    Me.pnlGradBase.Size = New System.Drawing.Size(16, 256)
    Me.pnlGradBase.TabIndex = 33
    '
    'PicPointer
    '
    Me.PicPointer.BackColor = System.Drawing.SystemColors.Control
    Me.PicPointer.Image = CType(resources.GetObject("PicPointer.Image"), System.Drawing.Image)
    Me.PicPointer.Location = New System.Drawing.Point(0, 240)
    Me.PicPointer.Name = "PicPointer"
    Me.PicPointer.Size = New System.Drawing.Size(16, 16)
    Me.PicPointer.TabIndex = 27
    Me.PicPointer.TabStop = False
    '
    'PicPalette
    '
    Me.PicPalette.BackColor = System.Drawing.Color.White
    Me.PicPalette.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PicPalette.Location = New System.Drawing.Point(228, 28)
    Me.PicPalette.Name = "PicPalette"
    Me.PicPalette.Size = New System.Drawing.Size(240, 240)
    Me.PicPalette.TabIndex = 31
    Me.PicPalette.TabStop = False
    '
    'Label7
    '
    Me.Label7.Location = New System.Drawing.Point(228, 8)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(254, 14)
    Me.Label7.TabIndex = 36
    Me.Label7.Text = "<---------------------------Hue----------------------------->"
    '
    'txtColor
    '
    Me.txtColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtColor.Location = New System.Drawing.Point(96, 232)
    Me.txtColor.Name = "txtColor"
    Me.txtColor.ReadOnly = True
    Me.txtColor.Size = New System.Drawing.Size(80, 20)
    Me.txtColor.TabIndex = 37
    '
    'TBCopy
    '
    Me.TBCopy.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
    Me.TBCopy.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton7, Me.ToolBarButton1})
    Me.TBCopy.Divider = False
    Me.TBCopy.Dock = System.Windows.Forms.DockStyle.None
    Me.TBCopy.DropDownArrows = True
    Me.TBCopy.ImageList = Me.ImageList1
    Me.TBCopy.Location = New System.Drawing.Point(100, 204)
    Me.TBCopy.Name = "TBCopy"
    Me.TBCopy.ShowToolTips = True
    Me.TBCopy.Size = New System.Drawing.Size(68, 26)
    Me.TBCopy.TabIndex = 38
    '
    'ToolBarButton7
    '
    Me.ToolBarButton7.ImageIndex = 1
    Me.ToolBarButton7.Name = "ToolBarButton7"
    Me.ToolBarButton7.ToolTipText = "Add current color to Custom Colors"
    '
    'ToolBarButton1
    '
    Me.ToolBarButton1.DropDownMenu = Me.ContextMenu1
    Me.ToolBarButton1.ImageIndex = 0
    Me.ToolBarButton1.Name = "ToolBarButton1"
    Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
    Me.ToolBarButton1.ToolTipText = "Copy selected color to Clipboard in the chosen string format"
    '
    'ContextMenu1
    '
    Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCopyRGB, Me.mnuCopyHSL, Me.mnuCopyHTML, Me.mnuCopyInteger})
    '
    'mnuCopyRGB
    '
    Me.mnuCopyRGB.Checked = True
    Me.mnuCopyRGB.Index = 0
    Me.mnuCopyRGB.RadioCheck = True
    Me.mnuCopyRGB.Text = "Red, Green, Blue"
    '
    'mnuCopyHSL
    '
    Me.mnuCopyHSL.Index = 1
    Me.mnuCopyHSL.RadioCheck = True
    Me.mnuCopyHSL.Text = "HSL Color"
    '
    'mnuCopyHTML
    '
    Me.mnuCopyHTML.Index = 2
    Me.mnuCopyHTML.RadioCheck = True
    Me.mnuCopyHTML.Text = "HTML"
    '
    'mnuCopyInteger
    '
    Me.mnuCopyInteger.Index = 3
    Me.mnuCopyInteger.RadioCheck = True
    Me.mnuCopyInteger.Text = "Integer"
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "")
    Me.ImageList1.Images.SetKeyName(1, "")
    Me.ImageList1.Images.SetKeyName(2, "")
    Me.ImageList1.Images.SetKeyName(3, "")
    '
    'ChOnTop
    '
    Me.ChOnTop.Location = New System.Drawing.Point(96, 260)
    Me.ChOnTop.Name = "ChOnTop"
    Me.ChOnTop.Size = New System.Drawing.Size(64, 16)
    Me.ChOnTop.TabIndex = 39
    Me.ChOnTop.Text = "On Top"
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Location = New System.Drawing.Point(0, 0)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(184, 200)
    Me.TabControl1.TabIndex = 0
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.Panel1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Size = New System.Drawing.Size(176, 174)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "Color Settings"
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.LB)
    Me.TabPage2.Controls.Add(Me.TBList)
    Me.TabPage2.Location = New System.Drawing.Point(4, 22)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Size = New System.Drawing.Size(176, 174)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Custom Colors"
    '
    'LB
    '
    Me.LB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LB.Dock = System.Windows.Forms.DockStyle.Fill
    Me.LB.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    Me.LB.IntegralHeight = False
    Me.LB.ItemHeight = 16
    Me.LB.Location = New System.Drawing.Point(0, 26)
    Me.LB.Name = "LB"
    Me.LB.Size = New System.Drawing.Size(176, 148)
    Me.LB.TabIndex = 0
    '
    'TBList
    '
    Me.TBList.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
    Me.TBList.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6})
    Me.TBList.Divider = False
    Me.TBList.DropDownArrows = True
    Me.TBList.ImageList = Me.ImageList1
    Me.TBList.Location = New System.Drawing.Point(0, 0)
    Me.TBList.Name = "TBList"
    Me.TBList.ShowToolTips = True
    Me.TBList.Size = New System.Drawing.Size(176, 26)
    Me.TBList.TabIndex = 1
    '
    'ToolBarButton2
    '
    Me.ToolBarButton2.ImageIndex = 1
    Me.ToolBarButton2.Name = "ToolBarButton2"
    Me.ToolBarButton2.ToolTipText = "Add current color to Custom Colors"
    '
    'ToolBarButton3
    '
    Me.ToolBarButton3.DropDownMenu = Me.ContextMenu1
    Me.ToolBarButton3.Enabled = False
    Me.ToolBarButton3.ImageIndex = 0
    Me.ToolBarButton3.Name = "ToolBarButton3"
    Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
    Me.ToolBarButton3.ToolTipText = "Copy selected color to Clipboard in the chosen string format"
    '
    'ToolBarButton4
    '
    Me.ToolBarButton4.Name = "ToolBarButton4"
    Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
    '
    'ToolBarButton5
    '
    Me.ToolBarButton5.Enabled = False
    Me.ToolBarButton5.ImageIndex = 2
    Me.ToolBarButton5.Name = "ToolBarButton5"
    Me.ToolBarButton5.ToolTipText = "Remove selected Custom Color"
    '
    'ToolBarButton6
    '
    Me.ToolBarButton6.Enabled = False
    Me.ToolBarButton6.ImageIndex = 3
    Me.ToolBarButton6.Name = "ToolBarButton6"
    Me.ToolBarButton6.ToolTipText = "Clear all colors from the list"
    '
    'lblScreen
    '
    Me.lblScreen.Image = CType(resources.GetObject("lblScreen.Image"), System.Drawing.Image)
    Me.lblScreen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.lblScreen.Location = New System.Drawing.Point(4, 212)
    Me.lblScreen.Name = "lblScreen"
    Me.lblScreen.Size = New System.Drawing.Size(72, 56)
    Me.lblScreen.TabIndex = 41
    Me.lblScreen.Text = "Screen Color"
    Me.lblScreen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.ToolTip1.SetToolTip(Me.lblScreen, "Drag across the screen to select screen colors")
    '
    'Form1
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(534, 299)
    Me.Controls.Add(Me.lblScreen)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.ChOnTop)
    Me.Controls.Add(Me.TBCopy)
    Me.Controls.Add(Me.txtColor)
    Me.Controls.Add(Me.PicVLabelSat)
    Me.Controls.Add(Me.PicVLabelLum)
    Me.Controls.Add(Me.PicGrad)
    Me.Controls.Add(Me.pnlGradBase)
    Me.Controls.Add(Me.PicPalette)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.PBColor)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "Form1"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Colors"
    CType(Me.PBColor, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UDH, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UDS, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UDL, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UDB, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UDG, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UDR, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    CType(Me.TrackL, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TrackS, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TrackH, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TrackB, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TrackG, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TrackR, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicVLabelSat, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicVLabelLum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicGrad, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlGradBase.ResumeLayout(False)
    CType(Me.PicPointer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicPalette, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.TabPage2.ResumeLayout(False)
    Me.TabPage2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents PBColor As System.Windows.Forms.PictureBox
  Friend WithEvents UDH As System.Windows.Forms.NumericUpDown
  Friend WithEvents UDS As System.Windows.Forms.NumericUpDown
  Friend WithEvents UDL As System.Windows.Forms.NumericUpDown
  Friend WithEvents UDB As System.Windows.Forms.NumericUpDown
  Friend WithEvents UDG As System.Windows.Forms.NumericUpDown
  Friend WithEvents UDR As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents PicVLabelSat As System.Windows.Forms.PictureBox
  Friend WithEvents PicVLabelLum As System.Windows.Forms.PictureBox
  Friend WithEvents PicGrad As System.Windows.Forms.PictureBox
  Friend WithEvents pnlGradBase As System.Windows.Forms.Panel
  Friend WithEvents PicPointer As System.Windows.Forms.PictureBox
  Friend WithEvents PicPalette As System.Windows.Forms.PictureBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents txtColor As System.Windows.Forms.TextBox
  Friend WithEvents TBCopy As System.Windows.Forms.ToolBar
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
  Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
  Friend WithEvents mnuCopyInteger As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCopyRGB As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCopyHTML As System.Windows.Forms.MenuItem
  Friend WithEvents mnuCopyHSL As System.Windows.Forms.MenuItem
  Friend WithEvents TrackR As System.Windows.Forms.TrackBar
  Friend WithEvents TrackG As System.Windows.Forms.TrackBar
  Friend WithEvents TrackB As System.Windows.Forms.TrackBar
  Friend WithEvents TrackH As System.Windows.Forms.TrackBar
  Friend WithEvents TrackS As System.Windows.Forms.TrackBar
  Friend WithEvents TrackL As System.Windows.Forms.TrackBar
  Friend WithEvents ChOnTop As System.Windows.Forms.CheckBox
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents LB As System.Windows.Forms.ListBox
  Friend WithEvents TBList As System.Windows.Forms.ToolBar
  Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
  Friend WithEvents lblScreen As System.Windows.Forms.Label
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
