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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btNew = New System.Windows.Forms.ToolStripButton()
        Me.btOpen = New System.Windows.Forms.ToolStripButton()
        Me.btSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btGrid = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btExit = New System.Windows.Forms.ToolStripButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNew, Me.btOpen, Me.btSave, Me.ToolStripSeparator1, Me.btGrid, Me.ToolStripSeparator2, Me.btExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 39)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btNew
        '
        Me.btNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btNew.Image = CType(resources.GetObject("btNew.Image"), System.Drawing.Image)
        Me.btNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNew.Name = "btNew"
        Me.btNew.Size = New System.Drawing.Size(36, 36)
        '
        'btOpen
        '
        Me.btOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btOpen.Image = CType(resources.GetObject("btOpen.Image"), System.Drawing.Image)
        Me.btOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btOpen.Name = "btOpen"
        Me.btOpen.Size = New System.Drawing.Size(36, 36)
        '
        'btSave
        '
        Me.btSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btSave.Enabled = False
        Me.btSave.Image = CType(resources.GetObject("btSave.Image"), System.Drawing.Image)
        Me.btSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(36, 36)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'btGrid
        '
        Me.btGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btGrid.Enabled = False
        Me.btGrid.Image = CType(resources.GetObject("btGrid.Image"), System.Drawing.Image)
        Me.btGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btGrid.Name = "btGrid"
        Me.btGrid.Size = New System.Drawing.Size(36, 36)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'btExit
        '
        Me.btExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btExit.Image = CType(resources.GetObject("btExit.Image"), System.Drawing.Image)
        Me.btExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExit.Name = "btExit"
        Me.btExit.Size = New System.Drawing.Size(36, 36)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "brick01.bmp")
        Me.ImageList1.Images.SetKeyName(1, "brick02.bmp")
        Me.ImageList1.Images.SetKeyName(2, "brick03.bmp")
        Me.ImageList1.Images.SetKeyName(3, "brick04.bmp")
        Me.ImageList1.Images.SetKeyName(4, "brick05.bmp")
        Me.ImageList1.Images.SetKeyName(5, "brick06.bmp")
        Me.ImageList1.Images.SetKeyName(6, "brick07.bmp")
        Me.ImageList1.Images.SetKeyName(7, "brick08.bmp")
        Me.ImageList1.Images.SetKeyName(8, "brick09.bmp")
        Me.ImageList1.Images.SetKeyName(9, "brick10.bmp")
        Me.ImageList1.Images.SetKeyName(10, "brick11.bmp")
        Me.ImageList1.Images.SetKeyName(11, "brick12.bmp")
        Me.ImageList1.Images.SetKeyName(12, "brick13.bmp")
        Me.ImageList1.Images.SetKeyName(13, "brick14.bmp")
        Me.ImageList1.Images.SetKeyName(14, "brick15.bmp")
        Me.ImageList1.Images.SetKeyName(15, "brick16.bmp")
        Me.ImageList1.Images.SetKeyName(16, "brick01.bmp")
        Me.ImageList1.Images.SetKeyName(17, "brick02.bmp")
        Me.ImageList1.Images.SetKeyName(18, "brick03.bmp")
        Me.ImageList1.Images.SetKeyName(19, "brick04.bmp")
        Me.ImageList1.Images.SetKeyName(20, "brick05.bmp")
        Me.ImageList1.Images.SetKeyName(21, "brick06.bmp")
        Me.ImageList1.Images.SetKeyName(22, "brick07.bmp")
        Me.ImageList1.Images.SetKeyName(23, "brick08.bmp")
        Me.ImageList1.Images.SetKeyName(24, "brick09.bmp")
        Me.ImageList1.Images.SetKeyName(25, "brick10.bmp")
        Me.ImageList1.Images.SetKeyName(26, "brick11.bmp")
        Me.ImageList1.Images.SetKeyName(27, "brick12.bmp")
        Me.ImageList1.Images.SetKeyName(28, "brick13.bmp")
        Me.ImageList1.Images.SetKeyName(29, "brick14.bmp")
        Me.ImageList1.Images.SetKeyName(30, "brick15.bmp")
        Me.ImageList1.Images.SetKeyName(31, "brick16.bmp")
        Me.ImageList1.Images.SetKeyName(32, "brick01.bmp")
        Me.ImageList1.Images.SetKeyName(33, "brick02.bmp")
        Me.ImageList1.Images.SetKeyName(34, "brick03.bmp")
        Me.ImageList1.Images.SetKeyName(35, "brick04.bmp")
        Me.ImageList1.Images.SetKeyName(36, "brick05.bmp")
        Me.ImageList1.Images.SetKeyName(37, "brick06.bmp")
        Me.ImageList1.Images.SetKeyName(38, "brick07.bmp")
        Me.ImageList1.Images.SetKeyName(39, "brick08.bmp")
        Me.ImageList1.Images.SetKeyName(40, "brick09.bmp")
        Me.ImageList1.Images.SetKeyName(41, "brick10.bmp")
        Me.ImageList1.Images.SetKeyName(42, "brick11.bmp")
        Me.ImageList1.Images.SetKeyName(43, "brick12.bmp")
        Me.ImageList1.Images.SetKeyName(44, "brick13.bmp")
        Me.ImageList1.Images.SetKeyName(45, "brick14.bmp")
        Me.ImageList1.Images.SetKeyName(46, "brick15.bmp")
        Me.ImageList1.Images.SetKeyName(47, "brick16.bmp")
        Me.ImageList1.Images.SetKeyName(48, "brick01.bmp")
        Me.ImageList1.Images.SetKeyName(49, "brick02.bmp")
        Me.ImageList1.Images.SetKeyName(50, "brick03.bmp")
        Me.ImageList1.Images.SetKeyName(51, "brick04.bmp")
        Me.ImageList1.Images.SetKeyName(52, "brick05.bmp")
        Me.ImageList1.Images.SetKeyName(53, "brick06.bmp")
        Me.ImageList1.Images.SetKeyName(54, "brick07.bmp")
        Me.ImageList1.Images.SetKeyName(55, "brick08.bmp")
        Me.ImageList1.Images.SetKeyName(56, "brick09.bmp")
        Me.ImageList1.Images.SetKeyName(57, "brick10.bmp")
        Me.ImageList1.Images.SetKeyName(58, "brick11.bmp")
        Me.ImageList1.Images.SetKeyName(59, "brick12.bmp")
        Me.ImageList1.Images.SetKeyName(60, "brick13.bmp")
        Me.ImageList1.Images.SetKeyName(61, "brick14.bmp")
        Me.ImageList1.Images.SetKeyName(62, "brick15.bmp")
        Me.ImageList1.Images.SetKeyName(63, "brick16.bmp")
        Me.ImageList1.Images.SetKeyName(64, "B01.bmp")
        Me.ImageList1.Images.SetKeyName(65, "B02.bmp")
        Me.ImageList1.Images.SetKeyName(66, "B03.bmp")
        Me.ImageList1.Images.SetKeyName(67, "B04.bmp")
        Me.ImageList1.Images.SetKeyName(68, "B05.bmp")
        Me.ImageList1.Images.SetKeyName(69, "B06.bmp")
        Me.ImageList1.Images.SetKeyName(70, "B07.bmp")
        Me.ImageList1.Images.SetKeyName(71, "B08.bmp")
        Me.ImageList1.Images.SetKeyName(72, "B09.bmp")
        Me.ImageList1.Images.SetKeyName(73, "B10.bmp")
        Me.ImageList1.Images.SetKeyName(74, "B11.bmp")
        Me.ImageList1.Images.SetKeyName(75, "B12.bmp")
        Me.ImageList1.Images.SetKeyName(76, "B13.bmp")
        Me.ImageList1.Images.SetKeyName(77, "B14.bmp")
        Me.ImageList1.Images.SetKeyName(78, "B15.bmp")
        Me.ImageList1.Images.SetKeyName(79, "B16.bmp")
        Me.ImageList1.Images.SetKeyName(80, "O01.bmp")
        Me.ImageList1.Images.SetKeyName(81, "O02.bmp")
        Me.ImageList1.Images.SetKeyName(82, "O03.bmp")
        Me.ImageList1.Images.SetKeyName(83, "O04.bmp")
        Me.ImageList1.Images.SetKeyName(84, "O05.bmp")
        Me.ImageList1.Images.SetKeyName(85, "O06.bmp")
        Me.ImageList1.Images.SetKeyName(86, "O07.bmp")
        Me.ImageList1.Images.SetKeyName(87, "O08.bmp")
        Me.ImageList1.Images.SetKeyName(88, "O09.bmp")
        Me.ImageList1.Images.SetKeyName(89, "O10.bmp")
        Me.ImageList1.Images.SetKeyName(90, "O11.bmp")
        Me.ImageList1.Images.SetKeyName(91, "O12.bmp")
        Me.ImageList1.Images.SetKeyName(92, "O13.bmp")
        Me.ImageList1.Images.SetKeyName(93, "O14.bmp")
        Me.ImageList1.Images.SetKeyName(94, "O15.bmp")
        Me.ImageList1.Images.SetKeyName(95, "O16.bmp")
        Me.ImageList1.Images.SetKeyName(96, "N01.bmp")
        Me.ImageList1.Images.SetKeyName(97, "N02.bmp")
        Me.ImageList1.Images.SetKeyName(98, "N03.bmp")
        Me.ImageList1.Images.SetKeyName(99, "N04.bmp")
        Me.ImageList1.Images.SetKeyName(100, "N05.bmp")
        Me.ImageList1.Images.SetKeyName(101, "N06.bmp")
        Me.ImageList1.Images.SetKeyName(102, "N07.bmp")
        Me.ImageList1.Images.SetKeyName(103, "N08.bmp")
        Me.ImageList1.Images.SetKeyName(104, "N09.bmp")
        Me.ImageList1.Images.SetKeyName(105, "N10.bmp")
        Me.ImageList1.Images.SetKeyName(106, "N11.bmp")
        Me.ImageList1.Images.SetKeyName(107, "N12.bmp")
        Me.ImageList1.Images.SetKeyName(108, "N13.bmp")
        Me.ImageList1.Images.SetKeyName(109, "N14.bmp")
        Me.ImageList1.Images.SetKeyName(110, "N15.bmp")
        Me.ImageList1.Images.SetKeyName(111, "N16.bmp")
        Me.ImageList1.Images.SetKeyName(112, "U01.bmp")
        Me.ImageList1.Images.SetKeyName(113, "U02.bmp")
        Me.ImageList1.Images.SetKeyName(114, "U03.bmp")
        Me.ImageList1.Images.SetKeyName(115, "U04.bmp")
        Me.ImageList1.Images.SetKeyName(116, "U05.bmp")
        Me.ImageList1.Images.SetKeyName(117, "U06.bmp")
        Me.ImageList1.Images.SetKeyName(118, "U07.bmp")
        Me.ImageList1.Images.SetKeyName(119, "U08.bmp")
        Me.ImageList1.Images.SetKeyName(120, "U09.bmp")
        Me.ImageList1.Images.SetKeyName(121, "U10.bmp")
        Me.ImageList1.Images.SetKeyName(122, "U11.bmp")
        Me.ImageList1.Images.SetKeyName(123, "U12.bmp")
        Me.ImageList1.Images.SetKeyName(124, "U13.bmp")
        Me.ImageList1.Images.SetKeyName(125, "U14.bmp")
        Me.ImageList1.Images.SetKeyName(126, "U15.bmp")
        Me.ImageList1.Images.SetKeyName(127, "U16.bmp")
        Me.ImageList1.Images.SetKeyName(128, "S01.bmp")
        Me.ImageList1.Images.SetKeyName(129, "S02.bmp")
        Me.ImageList1.Images.SetKeyName(130, "S03.bmp")
        Me.ImageList1.Images.SetKeyName(131, "S04.bmp")
        Me.ImageList1.Images.SetKeyName(132, "S05.bmp")
        Me.ImageList1.Images.SetKeyName(133, "S06.bmp")
        Me.ImageList1.Images.SetKeyName(134, "S07.bmp")
        Me.ImageList1.Images.SetKeyName(135, "S08.bmp")
        Me.ImageList1.Images.SetKeyName(136, "S09.bmp")
        Me.ImageList1.Images.SetKeyName(137, "S10.bmp")
        Me.ImageList1.Images.SetKeyName(138, "S11.bmp")
        Me.ImageList1.Images.SetKeyName(139, "S12.bmp")
        Me.ImageList1.Images.SetKeyName(140, "S13.bmp")
        Me.ImageList1.Images.SetKeyName(141, "S14.bmp")
        Me.ImageList1.Images.SetKeyName(142, "S15.bmp")
        Me.ImageList1.Images.SetKeyName(143, "S16.bmp")
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Location = New System.Drawing.Point(5, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 288)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 398)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(83, 17)
        Me.ToolStripStatusLabel1.Text = "No File loaded"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(716, 17)
        Me.ToolStripStatusLabel2.Spring = True
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "TXT-Files|*.txt"
        Me.OpenFileDialog1.Title = "IMPACTMAP 1.0 - Open *.TXT-File"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape20, Me.LineShape19, Me.LineShape18, Me.LineShape17, Me.LineShape12, Me.LineShape11, Me.LineShape10, Me.LineShape9, Me.RectangleShape1, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(784, 420)
        Me.ShapeContainer1.TabIndex = 6
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape20
        '
        Me.LineShape20.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape20.Name = "LineShape16"
        Me.LineShape20.X1 = 4
        Me.LineShape20.X2 = 57
        Me.LineShape20.Y1 = 388
        Me.LineShape20.Y2 = 388
        '
        'LineShape19
        '
        Me.LineShape19.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape19.Name = "LineShape15"
        Me.LineShape19.X1 = 57
        Me.LineShape19.X2 = 57
        Me.LineShape19.Y1 = 342
        Me.LineShape19.Y2 = 388
        '
        'LineShape18
        '
        Me.LineShape18.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape18.Name = "LineShape14"
        Me.LineShape18.X1 = 4
        Me.LineShape18.X2 = 57
        Me.LineShape18.Y1 = 342
        Me.LineShape18.Y2 = 342
        '
        'LineShape17
        '
        Me.LineShape17.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape17.Name = "LineShape13"
        Me.LineShape17.X1 = 4
        Me.LineShape17.X2 = 4
        Me.LineShape17.Y1 = 342
        Me.LineShape17.Y2 = 388
        '
        'LineShape12
        '
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 368
        Me.LineShape12.X2 = 421
        Me.LineShape12.Y1 = 388
        Me.LineShape12.Y2 = 388
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 368
        Me.LineShape11.X2 = 421
        Me.LineShape11.Y1 = 342
        Me.LineShape11.Y2 = 342
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 368
        Me.LineShape10.X2 = 368
        Me.LineShape10.Y1 = 342
        Me.LineShape10.Y2 = 388
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 421
        Me.LineShape9.X2 = 421
        Me.LineShape9.Y1 = 342
        Me.LineShape9.Y2 = 388
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Red
        Me.RectangleShape1.BorderWidth = 3
        Me.RectangleShape1.Location = New System.Drawing.Point(424, 46)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(35, 19)
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.Color.Black
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 421
        Me.LineShape4.X2 = 421
        Me.LineShape4.Y1 = 48
        Me.LineShape4.Y2 = 337
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.Black
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 4
        Me.LineShape3.X2 = 4
        Me.LineShape3.Y1 = 48
        Me.LineShape3.Y2 = 337
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.Black
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 4
        Me.LineShape2.X2 = 421
        Me.LineShape2.Y1 = 337
        Me.LineShape2.Y2 = 337
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Black
        Me.LineShape1.Enabled = False
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 4
        Me.LineShape1.X2 = 421
        Me.LineShape1.Y1 = 48
        Me.LineShape1.Y2 = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(426, 370)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "1 Hit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(464, 370)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "2 Hit's"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(506, 370)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "3 Hit's"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(379, 348)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 16)
        Me.PictureBox2.TabIndex = 10
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(379, 370)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Clear"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 370)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "L11"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(15, 348)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 16)
        Me.PictureBox3.TabIndex = 13
        Me.PictureBox3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(544, 370)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "No Kill"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(594, 370)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "B"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(634, 370)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "O"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(674, 370)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "N"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(714, 370)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "U"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(754, 370)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "S"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(784, 420)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IMPACTMAP 1.0"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LineShape20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape18 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
