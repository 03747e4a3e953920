<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplay
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplay))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox_Pages = New System.Windows.Forms.ListBox()
        Me.Button_DownPage = New System.Windows.Forms.Button()
        Me.Button_UpPage = New System.Windows.Forms.Button()
        Me.Button_RemovePage = New System.Windows.Forms.Button()
        Me.Button_AddPage = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button_Redraw = New System.Windows.Forms.Button()
        Me.Button_RemoveObject = New System.Windows.Forms.Button()
        Me.Button_DownObject = New System.Windows.Forms.Button()
        Me.Button_UpObject = New System.Windows.Forms.Button()
        Me.ListBox_Objects = New System.Windows.Forms.ListBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button_AddObject = New System.Windows.Forms.Button()
        Me.Button_Picture = New System.Windows.Forms.Button()
        Me.Button_ProgressBar = New System.Windows.Forms.Button()
        Me.Button_Rectangle = New System.Windows.Forms.Button()
        Me.Button_Number = New System.Windows.Forms.Button()
        Me.Button_Label = New System.Windows.Forms.Button()
        Me.GroupBox_Number = New System.Windows.Forms.GroupBox()
        Me.Panel_Picture = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_PictureOff = New System.Windows.Forms.Label()
        Me.Button_PicOnDown = New System.Windows.Forms.Button()
        Me.Button_PicOnUp = New System.Windows.Forms.Button()
        Me.Button_PicOffDown = New System.Windows.Forms.Button()
        Me.Button_PicOffUp = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel_Label = New System.Windows.Forms.Panel()
        Me.Label_Alternative = New System.Windows.Forms.Label()
        Me.TextBox_Alternative = New System.Windows.Forms.TextBox()
        Me.Label_Label = New System.Windows.Forms.Label()
        Me.TextBox_Label = New System.Windows.Forms.TextBox()
        Me.CheckBox_Alternative = New System.Windows.Forms.CheckBox()
        Me.Panel_Number = New System.Windows.Forms.Panel()
        Me.checkSigned = New Telerik.WinControls.UI.RadCheckBox()
        Me.spinDecimals = New Telerik.WinControls.UI.RadSpinEditor()
        Me.spinDigits = New Telerik.WinControls.UI.RadSpinEditor()
        Me.Decimals = New Telerik.WinControls.UI.RadLabel()
        Me.Digits = New Telerik.WinControls.UI.RadLabel()
        Me.Label_Object = New System.Windows.Forms.Label()
        Me.Panel_PosDirRev = New System.Windows.Forms.Panel()
        Me.NumericUpDownY = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownX = New System.Windows.Forms.NumericUpDown()
        Me.Label_Position = New System.Windows.Forms.Label()
        Me.Label_PosX = New System.Windows.Forms.Label()
        Me.Label_PosY = New System.Windows.Forms.Label()
        Me.Label_Direction = New System.Windows.Forms.Label()
        Me.RadioButton_DirectionOrizz = New System.Windows.Forms.RadioButton()
        Me.RadioButton_DirectionVert = New System.Windows.Forms.RadioButton()
        Me.CheckBox_PosReverse = New System.Windows.Forms.CheckBox()
        Me.Label_Reverse = New System.Windows.Forms.Label()
        Me.Panel_Rect = New System.Windows.Forms.Panel()
        Me.TextBox_RectLineWidth = New System.Windows.Forms.TextBox()
        Me.TextBox_RectWidth = New System.Windows.Forms.TextBox()
        Me.Label_RectLineWidth = New System.Windows.Forms.Label()
        Me.Label_RectWidth = New System.Windows.Forms.Label()
        Me.TextBox_RectLenght = New System.Windows.Forms.TextBox()
        Me.Lenght_RectLenght = New System.Windows.Forms.Label()
        Me.Panel_ProgressBar = New System.Windows.Forms.Panel()
        Me.TextBox_ProgressBarMIN = New System.Windows.Forms.TextBox()
        Me.Label_MIN = New System.Windows.Forms.Label()
        Me.TextBox_ProgressBarMAX = New System.Windows.Forms.TextBox()
        Me.Label_Max = New System.Windows.Forms.Label()
        Me.TextBox_ProgressBarWidth = New System.Windows.Forms.TextBox()
        Me.Label_Width = New System.Windows.Forms.Label()
        Me.TextBox_ProgressBarLeght = New System.Windows.Forms.TextBox()
        Me.Label_Lenght = New System.Windows.Forms.Label()
        Me.Panel_RegType = New System.Windows.Forms.Panel()
        Me.RadDropDown_Type = New Telerik.WinControls.UI.RadDropDownList()
        Me.Label_Bit = New System.Windows.Forms.Label()
        Me.TextBox_Bit = New System.Windows.Forms.TextBox()
        Me.Label_Type = New System.Windows.Forms.Label()
        Me.TextBox_Reg = New System.Windows.Forms.TextBox()
        Me.Label_Reg = New System.Windows.Forms.Label()
        Me.Button_Pencil = New System.Windows.Forms.Button()
        Me.Button_Check = New System.Windows.Forms.Button()
        Me.Panel_Format = New System.Windows.Forms.Panel()
        Me.RadDropDown_Format = New Telerik.WinControls.UI.RadDropDownList()
        Me.Label_Format = New System.Windows.Forms.Label()
        Me.GroupBox_NameDevice = New System.Windows.Forms.GroupBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button_DeviceNext = New System.Windows.Forms.Button()
        Me.Button_DeviceBack = New System.Windows.Forms.Button()
        Me.Button_DeviceDown = New System.Windows.Forms.Button()
        Me.Button_DeviceUp = New System.Windows.Forms.Button()
        Me.Button_F4 = New System.Windows.Forms.Button()
        Me.Button_F3 = New System.Windows.Forms.Button()
        Me.Button_F2 = New System.Windows.Forms.Button()
        Me.Button_F1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox_Number.SuspendLayout
        Me.Panel_Picture.SuspendLayout
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel_Label.SuspendLayout
        Me.Panel_Number.SuspendLayout
        CType(Me.checkSigned,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.spinDecimals,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.spinDigits,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Decimals,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Digits,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel_PosDirRev.SuspendLayout
        CType(Me.NumericUpDownY,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.NumericUpDownX,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel_Rect.SuspendLayout
        Me.Panel_ProgressBar.SuspendLayout
        Me.Panel_RegType.SuspendLayout
        CType(Me.RadDropDown_Type,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel_Format.SuspendLayout
        CType(Me.RadDropDown_Format,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox_NameDevice.SuspendLayout
        CType(Me.PictureBox5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox_Pages)
        Me.GroupBox1.Controls.Add(Me.Button_DownPage)
        Me.GroupBox1.Controls.Add(Me.Button_UpPage)
        Me.GroupBox1.Controls.Add(Me.Button_RemovePage)
        Me.GroupBox1.Controls.Add(Me.Button_AddPage)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 219)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Pages"
        '
        'ListBox_Pages
        '
        Me.ListBox_Pages.FormattingEnabled = true
        Me.ListBox_Pages.Location = New System.Drawing.Point(6, 73)
        Me.ListBox_Pages.Name = "ListBox_Pages"
        Me.ListBox_Pages.Size = New System.Drawing.Size(92, 134)
        Me.ListBox_Pages.TabIndex = 4
        '
        'Button_DownPage
        '
        Me.Button_DownPage.BackgroundImage = My.Resources.Resources.bullet_arrow_down
        Me.Button_DownPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_DownPage.Location = New System.Drawing.Point(36, 45)
        Me.Button_DownPage.Name = "Button_DownPage"
        Me.Button_DownPage.Size = New System.Drawing.Size(23, 21)
        Me.Button_DownPage.TabIndex = 3
        Me.Button_DownPage.UseVisualStyleBackColor = true
        '
        'Button_UpPage
        '
        Me.Button_UpPage.BackgroundImage = My.Resources.Resources.bullet_arrow_up
        Me.Button_UpPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_UpPage.Location = New System.Drawing.Point(6, 45)
        Me.Button_UpPage.Name = "Button_UpPage"
        Me.Button_UpPage.Size = New System.Drawing.Size(23, 21)
        Me.Button_UpPage.TabIndex = 2
        Me.Button_UpPage.UseVisualStyleBackColor = true
        '
        'Button_RemovePage
        '
        Me.Button_RemovePage.BackgroundImage = My.Resources.Resources.delete
        Me.Button_RemovePage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_RemovePage.Location = New System.Drawing.Point(36, 19)
        Me.Button_RemovePage.Name = "Button_RemovePage"
        Me.Button_RemovePage.Size = New System.Drawing.Size(23, 21)
        Me.Button_RemovePage.TabIndex = 1
        Me.Button_RemovePage.UseVisualStyleBackColor = true
        '
        'Button_AddPage
        '
        Me.Button_AddPage.BackgroundImage = My.Resources.Resources.add
        Me.Button_AddPage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_AddPage.Location = New System.Drawing.Point(7, 19)
        Me.Button_AddPage.Name = "Button_AddPage"
        Me.Button_AddPage.Size = New System.Drawing.Size(23, 21)
        Me.Button_AddPage.TabIndex = 0
        Me.Button_AddPage.UseVisualStyleBackColor = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.Button_Redraw)
        Me.GroupBox3.Controls.Add(Me.Button_RemoveObject)
        Me.GroupBox3.Controls.Add(Me.Button_DownObject)
        Me.GroupBox3.Controls.Add(Me.Button_UpObject)
        Me.GroupBox3.Controls.Add(Me.ListBox_Objects)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(13, 237)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(201, 268)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Objects"
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(202, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(445, 268)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "Number"
        '
        'Button_Redraw
        '
        Me.Button_Redraw.Location = New System.Drawing.Point(110, 237)
        Me.Button_Redraw.Name = "Button_Redraw"
        Me.Button_Redraw.Size = New System.Drawing.Size(81, 21)
        Me.Button_Redraw.TabIndex = 16
        Me.Button_Redraw.Text = "Redraw"
        Me.Button_Redraw.UseVisualStyleBackColor = true
        Me.Button_Redraw.Visible = false
        '
        'Button_RemoveObject
        '
        Me.Button_RemoveObject.BackgroundImage = My.Resources.Resources.delete
        Me.Button_RemoveObject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_RemoveObject.Location = New System.Drawing.Point(168, 211)
        Me.Button_RemoveObject.Name = "Button_RemoveObject"
        Me.Button_RemoveObject.Size = New System.Drawing.Size(23, 21)
        Me.Button_RemoveObject.TabIndex = 15
        Me.Button_RemoveObject.UseVisualStyleBackColor = true
        '
        'Button_DownObject
        '
        Me.Button_DownObject.BackgroundImage = My.Resources.Resources.bullet_arrow_down
        Me.Button_DownObject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_DownObject.Location = New System.Drawing.Point(139, 211)
        Me.Button_DownObject.Name = "Button_DownObject"
        Me.Button_DownObject.Size = New System.Drawing.Size(23, 21)
        Me.Button_DownObject.TabIndex = 14
        Me.Button_DownObject.UseVisualStyleBackColor = true
        '
        'Button_UpObject
        '
        Me.Button_UpObject.BackgroundImage = My.Resources.Resources.bullet_arrow_up
        Me.Button_UpObject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_UpObject.Location = New System.Drawing.Point(110, 211)
        Me.Button_UpObject.Name = "Button_UpObject"
        Me.Button_UpObject.Size = New System.Drawing.Size(23, 21)
        Me.Button_UpObject.TabIndex = 13
        Me.Button_UpObject.UseVisualStyleBackColor = true
        '
        'ListBox_Objects
        '
        Me.ListBox_Objects.FormattingEnabled = true
        Me.ListBox_Objects.Location = New System.Drawing.Point(110, 25)
        Me.ListBox_Objects.Name = "ListBox_Objects"
        Me.ListBox_Objects.Size = New System.Drawing.Size(81, 160)
        Me.ListBox_Objects.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button_AddObject)
        Me.GroupBox4.Controls.Add(Me.Button_Picture)
        Me.GroupBox4.Controls.Add(Me.Button_ProgressBar)
        Me.GroupBox4.Controls.Add(Me.Button_Rectangle)
        Me.GroupBox4.Controls.Add(Me.Button_Number)
        Me.GroupBox4.Controls.Add(Me.Button_Label)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(98, 240)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = false
        '
        'Button_AddObject
        '
        Me.Button_AddObject.BackgroundImage = My.Resources.Resources.add
        Me.Button_AddObject.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_AddObject.Location = New System.Drawing.Point(69, 192)
        Me.Button_AddObject.Name = "Button_AddObject"
        Me.Button_AddObject.Size = New System.Drawing.Size(23, 21)
        Me.Button_AddObject.TabIndex = 5
        Me.Button_AddObject.UseVisualStyleBackColor = true
        Me.Button_AddObject.Visible = false
        '
        'Button_Picture
        '
        Me.Button_Picture.BackgroundImage = CType(resources.GetObject("Button_Picture.BackgroundImage"),System.Drawing.Image)
        Me.Button_Picture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Picture.Location = New System.Drawing.Point(6, 98)
        Me.Button_Picture.Name = "Button_Picture"
        Me.Button_Picture.Size = New System.Drawing.Size(42, 21)
        Me.Button_Picture.TabIndex = 12
        Me.Button_Picture.UseVisualStyleBackColor = true
        '
        'Button_ProgressBar
        '
        Me.Button_ProgressBar.BackgroundImage = CType(resources.GetObject("Button_ProgressBar.BackgroundImage"),System.Drawing.Image)
        Me.Button_ProgressBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_ProgressBar.Location = New System.Drawing.Point(6, 71)
        Me.Button_ProgressBar.Name = "Button_ProgressBar"
        Me.Button_ProgressBar.Size = New System.Drawing.Size(42, 21)
        Me.Button_ProgressBar.TabIndex = 11
        Me.Button_ProgressBar.UseVisualStyleBackColor = true
        '
        'Button_Rectangle
        '
        Me.Button_Rectangle.BackgroundImage = CType(resources.GetObject("Button_Rectangle.BackgroundImage"),System.Drawing.Image)
        Me.Button_Rectangle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Rectangle.Location = New System.Drawing.Point(6, 124)
        Me.Button_Rectangle.Name = "Button_Rectangle"
        Me.Button_Rectangle.Size = New System.Drawing.Size(42, 21)
        Me.Button_Rectangle.TabIndex = 10
        Me.Button_Rectangle.UseVisualStyleBackColor = true
        '
        'Button_Number
        '
        Me.Button_Number.BackgroundImage = CType(resources.GetObject("Button_Number.BackgroundImage"),System.Drawing.Image)
        Me.Button_Number.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Number.Location = New System.Drawing.Point(50, 19)
        Me.Button_Number.Name = "Button_Number"
        Me.Button_Number.Size = New System.Drawing.Size(42, 21)
        Me.Button_Number.TabIndex = 9
        Me.Button_Number.UseVisualStyleBackColor = true
        '
        'Button_Label
        '
        Me.Button_Label.BackgroundImage = CType(resources.GetObject("Button_Label.BackgroundImage"),System.Drawing.Image)
        Me.Button_Label.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Label.Location = New System.Drawing.Point(6, 19)
        Me.Button_Label.Name = "Button_Label"
        Me.Button_Label.Size = New System.Drawing.Size(42, 21)
        Me.Button_Label.TabIndex = 3
        Me.Button_Label.UseVisualStyleBackColor = true
        '
        'GroupBox_Number
        '
        Me.GroupBox_Number.Controls.Add(Me.Panel_Picture)
        Me.GroupBox_Number.Controls.Add(Me.Panel_Label)
        Me.GroupBox_Number.Controls.Add(Me.Panel_Number)
        Me.GroupBox_Number.Controls.Add(Me.Label_Object)
        Me.GroupBox_Number.Controls.Add(Me.Panel_PosDirRev)
        Me.GroupBox_Number.Controls.Add(Me.Panel_Rect)
        Me.GroupBox_Number.Controls.Add(Me.Panel_ProgressBar)
        Me.GroupBox_Number.Controls.Add(Me.Panel_RegType)
        Me.GroupBox_Number.Controls.Add(Me.Button_Pencil)
        Me.GroupBox_Number.Controls.Add(Me.Button_Check)
        Me.GroupBox_Number.Controls.Add(Me.Panel_Format)
        Me.GroupBox_Number.Location = New System.Drawing.Point(215, 237)
        Me.GroupBox_Number.Name = "GroupBox_Number"
        Me.GroupBox_Number.Size = New System.Drawing.Size(726, 299)
        Me.GroupBox_Number.TabIndex = 3
        Me.GroupBox_Number.TabStop = false
        Me.GroupBox_Number.Visible = false
        '
        'Panel_Picture
        '
        Me.Panel_Picture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_Picture.Controls.Add(Me.Label3)
        Me.Panel_Picture.Controls.Add(Me.Label4)
        Me.Panel_Picture.Controls.Add(Me.Label2)
        Me.Panel_Picture.Controls.Add(Me.Label1)
        Me.Panel_Picture.Controls.Add(Me.Label5)
        Me.Panel_Picture.Controls.Add(Me.Label_PictureOff)
        Me.Panel_Picture.Controls.Add(Me.Button_PicOnDown)
        Me.Panel_Picture.Controls.Add(Me.Button_PicOnUp)
        Me.Panel_Picture.Controls.Add(Me.Button_PicOffDown)
        Me.Panel_Picture.Controls.Add(Me.Button_PicOffUp)
        Me.Panel_Picture.Controls.Add(Me.PictureBox2)
        Me.Panel_Picture.Controls.Add(Me.PictureBox1)
        Me.Panel_Picture.Location = New System.Drawing.Point(210, 13)
        Me.Panel_Picture.Name = "Panel_Picture"
        Me.Panel_Picture.Size = New System.Drawing.Size(235, 208)
        Me.Panel_Picture.TabIndex = 36
        Me.Panel_Picture.Visible = false
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "[On]"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Picture"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "[Off]"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Picture"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(82, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "0"
        '
        'Label_PictureOff
        '
        Me.Label_PictureOff.AutoSize = true
        Me.Label_PictureOff.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_PictureOff.Location = New System.Drawing.Point(82, 7)
        Me.Label_PictureOff.Name = "Label_PictureOff"
        Me.Label_PictureOff.Size = New System.Drawing.Size(13, 13)
        Me.Label_PictureOff.TabIndex = 18
        Me.Label_PictureOff.Text = "0"
        '
        'Button_PicOnDown
        '
        Me.Button_PicOnDown.BackgroundImage = My.Resources.Resources.bullet_arrow_down
        Me.Button_PicOnDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_PicOnDown.Location = New System.Drawing.Point(77, 144)
        Me.Button_PicOnDown.Name = "Button_PicOnDown"
        Me.Button_PicOnDown.Size = New System.Drawing.Size(23, 23)
        Me.Button_PicOnDown.TabIndex = 17
        Me.Button_PicOnDown.UseVisualStyleBackColor = true
        '
        'Button_PicOnUp
        '
        Me.Button_PicOnUp.BackgroundImage = My.Resources.Resources.bullet_arrow_up
        Me.Button_PicOnUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_PicOnUp.Location = New System.Drawing.Point(77, 122)
        Me.Button_PicOnUp.Name = "Button_PicOnUp"
        Me.Button_PicOnUp.Size = New System.Drawing.Size(23, 23)
        Me.Button_PicOnUp.TabIndex = 16
        Me.Button_PicOnUp.UseVisualStyleBackColor = true
        '
        'Button_PicOffDown
        '
        Me.Button_PicOffDown.BackgroundImage = My.Resources.Resources.bullet_arrow_down
        Me.Button_PicOffDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_PicOffDown.Location = New System.Drawing.Point(77, 52)
        Me.Button_PicOffDown.Name = "Button_PicOffDown"
        Me.Button_PicOffDown.Size = New System.Drawing.Size(23, 23)
        Me.Button_PicOffDown.TabIndex = 15
        Me.Button_PicOffDown.UseVisualStyleBackColor = true
        '
        'Button_PicOffUp
        '
        Me.Button_PicOffUp.BackgroundImage = My.Resources.Resources.bullet_arrow_up
        Me.Button_PicOffUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_PicOffUp.Location = New System.Drawing.Point(77, 30)
        Me.Button_PicOffUp.Name = "Button_PicOffUp"
        Me.Button_PicOffUp.Size = New System.Drawing.Size(23, 23)
        Me.Button_PicOffUp.TabIndex = 14
        Me.Button_PicOffUp.UseVisualStyleBackColor = true
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(101, 96)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 23)
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = false
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(101, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 23)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = false
        '
        'Panel_Label
        '
        Me.Panel_Label.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_Label.Controls.Add(Me.Label_Alternative)
        Me.Panel_Label.Controls.Add(Me.TextBox_Alternative)
        Me.Panel_Label.Controls.Add(Me.Label_Label)
        Me.Panel_Label.Controls.Add(Me.TextBox_Label)
        Me.Panel_Label.Controls.Add(Me.CheckBox_Alternative)
        Me.Panel_Label.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_Label.Location = New System.Drawing.Point(448, 204)
        Me.Panel_Label.Name = "Panel_Label"
        Me.Panel_Label.Size = New System.Drawing.Size(267, 61)
        Me.Panel_Label.TabIndex = 31
        Me.Panel_Label.Visible = false
        '
        'Label_Alternative
        '
        Me.Label_Alternative.AutoSize = true
        Me.Label_Alternative.Location = New System.Drawing.Point(25, 37)
        Me.Label_Alternative.Name = "Label_Alternative"
        Me.Label_Alternative.Size = New System.Drawing.Size(62, 13)
        Me.Label_Alternative.TabIndex = 31
        Me.Label_Alternative.Text = "Alternative"
        '
        'TextBox_Alternative
        '
        Me.TextBox_Alternative.Location = New System.Drawing.Point(157, 29)
        Me.TextBox_Alternative.MaxLength = 11
        Me.TextBox_Alternative.Name = "TextBox_Alternative"
        Me.TextBox_Alternative.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Alternative.TabIndex = 32
        '
        'Label_Label
        '
        Me.Label_Label.AutoSize = true
        Me.Label_Label.Location = New System.Drawing.Point(7, 8)
        Me.Label_Label.Name = "Label_Label"
        Me.Label_Label.Size = New System.Drawing.Size(34, 13)
        Me.Label_Label.TabIndex = 26
        Me.Label_Label.Text = "Label"
        '
        'TextBox_Label
        '
        Me.TextBox_Label.Location = New System.Drawing.Point(157, 5)
        Me.TextBox_Label.MaxLength = 11
        Me.TextBox_Label.Name = "TextBox_Label"
        Me.TextBox_Label.Size = New System.Drawing.Size(100, 22)
        Me.TextBox_Label.TabIndex = 27
        '
        'CheckBox_Alternative
        '
        Me.CheckBox_Alternative.AutoSize = true
        Me.CheckBox_Alternative.Location = New System.Drawing.Point(9, 37)
        Me.CheckBox_Alternative.Name = "CheckBox_Alternative"
        Me.CheckBox_Alternative.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_Alternative.TabIndex = 30
        Me.CheckBox_Alternative.UseVisualStyleBackColor = true
        '
        'Panel_Number
        '
        Me.Panel_Number.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_Number.Controls.Add(Me.checkSigned)
        Me.Panel_Number.Controls.Add(Me.spinDecimals)
        Me.Panel_Number.Controls.Add(Me.spinDigits)
        Me.Panel_Number.Controls.Add(Me.Decimals)
        Me.Panel_Number.Controls.Add(Me.Digits)
        Me.Panel_Number.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_Number.Location = New System.Drawing.Point(448, 135)
        Me.Panel_Number.Name = "Panel_Number"
        Me.Panel_Number.Size = New System.Drawing.Size(267, 61)
        Me.Panel_Number.TabIndex = 33
        Me.Panel_Number.Visible = false
        '
        'checkSigned
        '
        Me.checkSigned.CheckAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.checkSigned.Location = New System.Drawing.Point(5, 33)
        Me.checkSigned.Name = "checkSigned"
        Me.checkSigned.Size = New System.Drawing.Size(55, 18)
        Me.checkSigned.TabIndex = 24
        Me.checkSigned.Text = "Signed"
        '
        'spinDecimals
        '
        Me.spinDecimals.Location = New System.Drawing.Point(215, 6)
        Me.spinDecimals.Name = "spinDecimals"
        Me.spinDecimals.Size = New System.Drawing.Size(44, 20)
        Me.spinDecimals.TabIndex = 22
        Me.spinDecimals.TabStop = false
        '
        'spinDigits
        '
        Me.spinDigits.Location = New System.Drawing.Point(46, 6)
        Me.spinDigits.Name = "spinDigits"
        Me.spinDigits.Size = New System.Drawing.Size(44, 20)
        Me.spinDigits.TabIndex = 20
        Me.spinDigits.TabStop = false
        '
        'Decimals
        '
        Me.Decimals.Location = New System.Drawing.Point(130, 7)
        Me.Decimals.Name = "Decimals"
        Me.Decimals.Size = New System.Drawing.Size(51, 18)
        Me.Decimals.TabIndex = 21
        Me.Decimals.Text = "Decimals"
        '
        'Digits
        '
        Me.Digits.Location = New System.Drawing.Point(5, 13)
        Me.Digits.Name = "Digits"
        Me.Digits.Size = New System.Drawing.Size(35, 18)
        Me.Digits.TabIndex = 19
        Me.Digits.Text = "Digits"
        '
        'Label_Object
        '
        Me.Label_Object.AutoSize = true
        Me.Label_Object.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label_Object.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Object.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Bold)
        Me.Label_Object.ForeColor = System.Drawing.Color.White
        Me.Label_Object.Location = New System.Drawing.Point(47, -3)
        Me.Label_Object.Name = "Label_Object"
        Me.Label_Object.Size = New System.Drawing.Size(80, 17)
        Me.Label_Object.TabIndex = 32
        Me.Label_Object.Text = "Label_Object"
        '
        'Panel_PosDirRev
        '
        Me.Panel_PosDirRev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_PosDirRev.Controls.Add(Me.NumericUpDownY)
        Me.Panel_PosDirRev.Controls.Add(Me.NumericUpDownX)
        Me.Panel_PosDirRev.Controls.Add(Me.Label_Position)
        Me.Panel_PosDirRev.Controls.Add(Me.Label_PosX)
        Me.Panel_PosDirRev.Controls.Add(Me.Label_PosY)
        Me.Panel_PosDirRev.Controls.Add(Me.Label_Direction)
        Me.Panel_PosDirRev.Controls.Add(Me.RadioButton_DirectionOrizz)
        Me.Panel_PosDirRev.Controls.Add(Me.RadioButton_DirectionVert)
        Me.Panel_PosDirRev.Controls.Add(Me.CheckBox_PosReverse)
        Me.Panel_PosDirRev.Controls.Add(Me.Label_Reverse)
        Me.Panel_PosDirRev.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_PosDirRev.Location = New System.Drawing.Point(2, 123)
        Me.Panel_PosDirRev.Name = "Panel_PosDirRev"
        Me.Panel_PosDirRev.Size = New System.Drawing.Size(206, 85)
        Me.Panel_PosDirRev.TabIndex = 16
        Me.Panel_PosDirRev.Visible = false
        '
        'NumericUpDownY
        '
        Me.NumericUpDownY.Location = New System.Drawing.Point(31, 50)
        Me.NumericUpDownY.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDownY.Name = "NumericUpDownY"
        Me.NumericUpDownY.Size = New System.Drawing.Size(49, 22)
        Me.NumericUpDownY.TabIndex = 27
        '
        'NumericUpDownX
        '
        Me.NumericUpDownX.Location = New System.Drawing.Point(31, 26)
        Me.NumericUpDownX.Maximum = New Decimal(New Integer() {131, 0, 0, 0})
        Me.NumericUpDownX.Name = "NumericUpDownX"
        Me.NumericUpDownX.Size = New System.Drawing.Size(49, 22)
        Me.NumericUpDownX.TabIndex = 26
        '
        'Label_Position
        '
        Me.Label_Position.AutoSize = true
        Me.Label_Position.Location = New System.Drawing.Point(6, 8)
        Me.Label_Position.Name = "Label_Position"
        Me.Label_Position.Size = New System.Drawing.Size(49, 13)
        Me.Label_Position.TabIndex = 16
        Me.Label_Position.Text = "Position"
        '
        'Label_PosX
        '
        Me.Label_PosX.AutoSize = true
        Me.Label_PosX.Location = New System.Drawing.Point(11, 26)
        Me.Label_PosX.Name = "Label_PosX"
        Me.Label_PosX.Size = New System.Drawing.Size(13, 13)
        Me.Label_PosX.TabIndex = 17
        Me.Label_PosX.Text = "X"
        '
        'Label_PosY
        '
        Me.Label_PosY.AutoSize = true
        Me.Label_PosY.Location = New System.Drawing.Point(11, 50)
        Me.Label_PosY.Name = "Label_PosY"
        Me.Label_PosY.Size = New System.Drawing.Size(12, 13)
        Me.Label_PosY.TabIndex = 19
        Me.Label_PosY.Text = "Y"
        '
        'Label_Direction
        '
        Me.Label_Direction.AutoSize = true
        Me.Label_Direction.Location = New System.Drawing.Point(84, 8)
        Me.Label_Direction.Name = "Label_Direction"
        Me.Label_Direction.Size = New System.Drawing.Size(54, 13)
        Me.Label_Direction.TabIndex = 21
        Me.Label_Direction.Text = "Direction"
        '
        'RadioButton_DirectionOrizz
        '
        Me.RadioButton_DirectionOrizz.AutoSize = true
        Me.RadioButton_DirectionOrizz.Checked = true
        Me.RadioButton_DirectionOrizz.Location = New System.Drawing.Point(87, 26)
        Me.RadioButton_DirectionOrizz.Name = "RadioButton_DirectionOrizz"
        Me.RadioButton_DirectionOrizz.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton_DirectionOrizz.TabIndex = 22
        Me.RadioButton_DirectionOrizz.TabStop = true
        Me.RadioButton_DirectionOrizz.Text = "Orizz"
        Me.RadioButton_DirectionOrizz.UseVisualStyleBackColor = true
        '
        'RadioButton_DirectionVert
        '
        Me.RadioButton_DirectionVert.AutoSize = true
        Me.RadioButton_DirectionVert.Location = New System.Drawing.Point(87, 47)
        Me.RadioButton_DirectionVert.Name = "RadioButton_DirectionVert"
        Me.RadioButton_DirectionVert.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton_DirectionVert.TabIndex = 23
        Me.RadioButton_DirectionVert.TabStop = true
        Me.RadioButton_DirectionVert.Text = "Vert"
        Me.RadioButton_DirectionVert.UseVisualStyleBackColor = true
        '
        'CheckBox_PosReverse
        '
        Me.CheckBox_PosReverse.AutoSize = true
        Me.CheckBox_PosReverse.Location = New System.Drawing.Point(141, 27)
        Me.CheckBox_PosReverse.Name = "CheckBox_PosReverse"
        Me.CheckBox_PosReverse.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_PosReverse.TabIndex = 25
        Me.CheckBox_PosReverse.UseVisualStyleBackColor = true
        '
        'Label_Reverse
        '
        Me.Label_Reverse.AutoSize = true
        Me.Label_Reverse.Location = New System.Drawing.Point(140, 8)
        Me.Label_Reverse.Name = "Label_Reverse"
        Me.Label_Reverse.Size = New System.Drawing.Size(46, 13)
        Me.Label_Reverse.TabIndex = 24
        Me.Label_Reverse.Text = "Reverse"
        '
        'Panel_Rect
        '
        Me.Panel_Rect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_Rect.Controls.Add(Me.TextBox_RectLineWidth)
        Me.Panel_Rect.Controls.Add(Me.TextBox_RectWidth)
        Me.Panel_Rect.Controls.Add(Me.Label_RectLineWidth)
        Me.Panel_Rect.Controls.Add(Me.Label_RectWidth)
        Me.Panel_Rect.Controls.Add(Me.TextBox_RectLenght)
        Me.Panel_Rect.Controls.Add(Me.Lenght_RectLenght)
        Me.Panel_Rect.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_Rect.Location = New System.Drawing.Point(448, 81)
        Me.Panel_Rect.Name = "Panel_Rect"
        Me.Panel_Rect.Size = New System.Drawing.Size(267, 60)
        Me.Panel_Rect.TabIndex = 34
        Me.Panel_Rect.Visible = false
        '
        'TextBox_RectLineWidth
        '
        Me.TextBox_RectLineWidth.Location = New System.Drawing.Point(221, 3)
        Me.TextBox_RectLineWidth.Name = "TextBox_RectLineWidth"
        Me.TextBox_RectLineWidth.Size = New System.Drawing.Size(36, 22)
        Me.TextBox_RectLineWidth.TabIndex = 6
        '
        'TextBox_RectWidth
        '
        Me.TextBox_RectWidth.Location = New System.Drawing.Point(74, 29)
        Me.TextBox_RectWidth.Name = "TextBox_RectWidth"
        Me.TextBox_RectWidth.Size = New System.Drawing.Size(36, 22)
        Me.TextBox_RectWidth.TabIndex = 3
        '
        'Label_RectLineWidth
        '
        Me.Label_RectLineWidth.AutoSize = true
        Me.Label_RectLineWidth.Location = New System.Drawing.Point(126, 6)
        Me.Label_RectLineWidth.Name = "Label_RectLineWidth"
        Me.Label_RectLineWidth.Size = New System.Drawing.Size(63, 13)
        Me.Label_RectLineWidth.TabIndex = 5
        Me.Label_RectLineWidth.Text = "Line Width"
        '
        'Label_RectWidth
        '
        Me.Label_RectWidth.AutoSize = true
        Me.Label_RectWidth.Location = New System.Drawing.Point(3, 34)
        Me.Label_RectWidth.Name = "Label_RectWidth"
        Me.Label_RectWidth.Size = New System.Drawing.Size(39, 13)
        Me.Label_RectWidth.TabIndex = 2
        Me.Label_RectWidth.Text = "Width"
        '
        'TextBox_RectLenght
        '
        Me.TextBox_RectLenght.Location = New System.Drawing.Point(74, 3)
        Me.TextBox_RectLenght.Name = "TextBox_RectLenght"
        Me.TextBox_RectLenght.Size = New System.Drawing.Size(36, 22)
        Me.TextBox_RectLenght.TabIndex = 1
        '
        'Lenght_RectLenght
        '
        Me.Lenght_RectLenght.AutoSize = true
        Me.Lenght_RectLenght.Location = New System.Drawing.Point(2, 8)
        Me.Lenght_RectLenght.Name = "Lenght_RectLenght"
        Me.Lenght_RectLenght.Size = New System.Drawing.Size(43, 13)
        Me.Lenght_RectLenght.TabIndex = 0
        Me.Lenght_RectLenght.Text = "Lenght"
        '
        'Panel_ProgressBar
        '
        Me.Panel_ProgressBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_ProgressBar.Controls.Add(Me.TextBox_ProgressBarMIN)
        Me.Panel_ProgressBar.Controls.Add(Me.Label_MIN)
        Me.Panel_ProgressBar.Controls.Add(Me.TextBox_ProgressBarMAX)
        Me.Panel_ProgressBar.Controls.Add(Me.Label_Max)
        Me.Panel_ProgressBar.Controls.Add(Me.TextBox_ProgressBarWidth)
        Me.Panel_ProgressBar.Controls.Add(Me.Label_Width)
        Me.Panel_ProgressBar.Controls.Add(Me.TextBox_ProgressBarLeght)
        Me.Panel_ProgressBar.Controls.Add(Me.Label_Lenght)
        Me.Panel_ProgressBar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_ProgressBar.Location = New System.Drawing.Point(448, 12)
        Me.Panel_ProgressBar.Name = "Panel_ProgressBar"
        Me.Panel_ProgressBar.Size = New System.Drawing.Size(267, 71)
        Me.Panel_ProgressBar.TabIndex = 35
        Me.Panel_ProgressBar.Visible = false
        '
        'TextBox_ProgressBarMIN
        '
        Me.TextBox_ProgressBarMIN.Location = New System.Drawing.Point(186, 32)
        Me.TextBox_ProgressBarMIN.Name = "TextBox_ProgressBarMIN"
        Me.TextBox_ProgressBarMIN.Size = New System.Drawing.Size(71, 22)
        Me.TextBox_ProgressBarMIN.TabIndex = 7
        '
        'Label_MIN
        '
        Me.Label_MIN.AutoSize = true
        Me.Label_MIN.Location = New System.Drawing.Point(150, 37)
        Me.Label_MIN.Name = "Label_MIN"
        Me.Label_MIN.Size = New System.Drawing.Size(28, 13)
        Me.Label_MIN.TabIndex = 6
        Me.Label_MIN.Text = "MIN"
        '
        'TextBox_ProgressBarMAX
        '
        Me.TextBox_ProgressBarMAX.Location = New System.Drawing.Point(186, 5)
        Me.TextBox_ProgressBarMAX.Name = "TextBox_ProgressBarMAX"
        Me.TextBox_ProgressBarMAX.Size = New System.Drawing.Size(71, 22)
        Me.TextBox_ProgressBarMAX.TabIndex = 5
        '
        'Label_Max
        '
        Me.Label_Max.AutoSize = true
        Me.Label_Max.Location = New System.Drawing.Point(150, 8)
        Me.Label_Max.Name = "Label_Max"
        Me.Label_Max.Size = New System.Drawing.Size(30, 13)
        Me.Label_Max.TabIndex = 4
        Me.Label_Max.Text = "MAX"
        '
        'TextBox_ProgressBarWidth
        '
        Me.TextBox_ProgressBarWidth.Location = New System.Drawing.Point(74, 32)
        Me.TextBox_ProgressBarWidth.Name = "TextBox_ProgressBarWidth"
        Me.TextBox_ProgressBarWidth.Size = New System.Drawing.Size(72, 22)
        Me.TextBox_ProgressBarWidth.TabIndex = 3
        '
        'Label_Width
        '
        Me.Label_Width.AutoSize = true
        Me.Label_Width.Location = New System.Drawing.Point(2, 37)
        Me.Label_Width.Name = "Label_Width"
        Me.Label_Width.Size = New System.Drawing.Size(39, 13)
        Me.Label_Width.TabIndex = 2
        Me.Label_Width.Text = "Width"
        '
        'TextBox_ProgressBarLeght
        '
        Me.TextBox_ProgressBarLeght.Location = New System.Drawing.Point(74, 5)
        Me.TextBox_ProgressBarLeght.Name = "TextBox_ProgressBarLeght"
        Me.TextBox_ProgressBarLeght.Size = New System.Drawing.Size(72, 22)
        Me.TextBox_ProgressBarLeght.TabIndex = 1
        '
        'Label_Lenght
        '
        Me.Label_Lenght.AutoSize = true
        Me.Label_Lenght.Location = New System.Drawing.Point(3, 8)
        Me.Label_Lenght.Name = "Label_Lenght"
        Me.Label_Lenght.Size = New System.Drawing.Size(43, 13)
        Me.Label_Lenght.TabIndex = 0
        Me.Label_Lenght.Text = "Lenght"
        '
        'Panel_RegType
        '
        Me.Panel_RegType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_RegType.Controls.Add(Me.RadDropDown_Type)
        Me.Panel_RegType.Controls.Add(Me.Label_Bit)
        Me.Panel_RegType.Controls.Add(Me.TextBox_Bit)
        Me.Panel_RegType.Controls.Add(Me.Label_Type)
        Me.Panel_RegType.Controls.Add(Me.TextBox_Reg)
        Me.Panel_RegType.Controls.Add(Me.Label_Reg)
        Me.Panel_RegType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_RegType.Location = New System.Drawing.Point(2, 60)
        Me.Panel_RegType.Name = "Panel_RegType"
        Me.Panel_RegType.Size = New System.Drawing.Size(206, 65)
        Me.Panel_RegType.TabIndex = 15
        Me.Panel_RegType.Visible = false
        '
        'RadDropDown_Type
        '
        Me.RadDropDown_Type.AllowShowFocusCues = false
        Me.RadDropDown_Type.Location = New System.Drawing.Point(94, 25)
        Me.RadDropDown_Type.Name = "RadDropDown_Type"
        Me.RadDropDown_Type.Size = New System.Drawing.Size(62, 20)
        Me.RadDropDown_Type.TabIndex = 10
        Me.RadDropDown_Type.Text = "RadDropDown_Type"
        '
        'Label_Bit
        '
        Me.Label_Bit.AutoSize = true
        Me.Label_Bit.Location = New System.Drawing.Point(150, 7)
        Me.Label_Bit.Name = "Label_Bit"
        Me.Label_Bit.Size = New System.Drawing.Size(47, 13)
        Me.Label_Bit.TabIndex = 6
        Me.Label_Bit.Text = "BIt [0÷1"
        '
        'TextBox_Bit
        '
        Me.TextBox_Bit.Location = New System.Drawing.Point(162, 24)
        Me.TextBox_Bit.Name = "TextBox_Bit"
        Me.TextBox_Bit.Size = New System.Drawing.Size(34, 22)
        Me.TextBox_Bit.TabIndex = 5
        '
        'Label_Type
        '
        Me.Label_Type.AutoSize = true
        Me.Label_Type.Location = New System.Drawing.Point(94, 7)
        Me.Label_Type.Name = "Label_Type"
        Me.Label_Type.Size = New System.Drawing.Size(29, 13)
        Me.Label_Type.TabIndex = 4
        Me.Label_Type.Text = "Type"
        '
        'TextBox_Reg
        '
        Me.TextBox_Reg.Location = New System.Drawing.Point(6, 25)
        Me.TextBox_Reg.Name = "TextBox_Reg"
        Me.TextBox_Reg.Size = New System.Drawing.Size(82, 22)
        Me.TextBox_Reg.TabIndex = 2
        '
        'Label_Reg
        '
        Me.Label_Reg.AutoSize = true
        Me.Label_Reg.Location = New System.Drawing.Point(3, 9)
        Me.Label_Reg.Name = "Label_Reg"
        Me.Label_Reg.Size = New System.Drawing.Size(27, 13)
        Me.Label_Reg.TabIndex = 1
        Me.Label_Reg.Text = "Reg"
        '
        'Button_Pencil
        '
        Me.Button_Pencil.BackgroundImage = My.Resources.Resources.pencil
        Me.Button_Pencil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Pencil.Location = New System.Drawing.Point(419, 268)
        Me.Button_Pencil.Name = "Button_Pencil"
        Me.Button_Pencil.Size = New System.Drawing.Size(23, 21)
        Me.Button_Pencil.TabIndex = 29
        Me.Button_Pencil.UseVisualStyleBackColor = true
        '
        'Button_Check
        '
        Me.Button_Check.BackgroundImage = CType(resources.GetObject("Button_Check.BackgroundImage"),System.Drawing.Image)
        Me.Button_Check.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Check.Location = New System.Drawing.Point(390, 268)
        Me.Button_Check.Name = "Button_Check"
        Me.Button_Check.Size = New System.Drawing.Size(23, 21)
        Me.Button_Check.TabIndex = 28
        Me.Button_Check.UseVisualStyleBackColor = true
        Me.Button_Check.Visible = false
        '
        'Panel_Format
        '
        Me.Panel_Format.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel_Format.Controls.Add(Me.RadDropDown_Format)
        Me.Panel_Format.Controls.Add(Me.Label_Format)
        Me.Panel_Format.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel_Format.Location = New System.Drawing.Point(2, 15)
        Me.Panel_Format.Name = "Panel_Format"
        Me.Panel_Format.Size = New System.Drawing.Size(206, 48)
        Me.Panel_Format.TabIndex = 0
        Me.Panel_Format.Visible = false
        '
        'RadDropDown_Format
        '
        Me.RadDropDown_Format.AllowShowFocusCues = false
        Me.RadDropDown_Format.Location = New System.Drawing.Point(51, 9)
        Me.RadDropDown_Format.Name = "RadDropDown_Format"
        Me.RadDropDown_Format.Size = New System.Drawing.Size(145, 20)
        Me.RadDropDown_Format.TabIndex = 9
        Me.RadDropDown_Format.Text = "RadDropDown_Format"
        '
        'Label_Format
        '
        Me.Label_Format.AutoSize = true
        Me.Label_Format.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Format.Location = New System.Drawing.Point(5, 12)
        Me.Label_Format.Name = "Label_Format"
        Me.Label_Format.Size = New System.Drawing.Size(43, 13)
        Me.Label_Format.TabIndex = 0
        Me.Label_Format.Text = "Format"
        '
        'GroupBox_NameDevice
        '
        Me.GroupBox_NameDevice.BackColor = System.Drawing.SystemColors.Desktop
        Me.GroupBox_NameDevice.Controls.Add(Me.PictureBox5)
        Me.GroupBox_NameDevice.Controls.Add(Me.PictureBox4)
        Me.GroupBox_NameDevice.Controls.Add(Me.PictureBox3)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_DeviceNext)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_DeviceBack)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_DeviceDown)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_DeviceUp)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_F4)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_F3)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_F2)
        Me.GroupBox_NameDevice.Controls.Add(Me.Button_F1)
        Me.GroupBox_NameDevice.Font = New System.Drawing.Font("SansSerif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2,Byte))
        Me.GroupBox_NameDevice.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox_NameDevice.Location = New System.Drawing.Point(124, 12)
        Me.GroupBox_NameDevice.Name = "GroupBox_NameDevice"
        Me.GroupBox_NameDevice.Size = New System.Drawing.Size(528, 219)
        Me.GroupBox_NameDevice.TabIndex = 4
        Me.GroupBox_NameDevice.TabStop = false
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox5.Location = New System.Drawing.Point(91, 62)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(44, 38)
        Me.PictureBox5.TabIndex = 10
        Me.PictureBox5.TabStop = false
        Me.PictureBox5.Visible = false
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(91, 62)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(232, 72)
        Me.PictureBox4.TabIndex = 9
        Me.PictureBox4.TabStop = false
        Me.PictureBox4.Visible = false
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Tan
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(66, 62)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(404, 109)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = false
        '
        'Button_DeviceNext
        '
        Me.Button_DeviceNext.Image = My.Resources.Resources.bullet_arrow_right
        Me.Button_DeviceNext.Location = New System.Drawing.Point(475, 159)
        Me.Button_DeviceNext.Name = "Button_DeviceNext"
        Me.Button_DeviceNext.Size = New System.Drawing.Size(45, 43)
        Me.Button_DeviceNext.TabIndex = 7
        Me.Button_DeviceNext.UseVisualStyleBackColor = true
        '
        'Button_DeviceBack
        '
        Me.Button_DeviceBack.Image = My.Resources.Resources.bullet_arrow_left
        Me.Button_DeviceBack.Location = New System.Drawing.Point(475, 112)
        Me.Button_DeviceBack.Name = "Button_DeviceBack"
        Me.Button_DeviceBack.Size = New System.Drawing.Size(45, 43)
        Me.Button_DeviceBack.TabIndex = 6
        Me.Button_DeviceBack.UseVisualStyleBackColor = true
        '
        'Button_DeviceDown
        '
        Me.Button_DeviceDown.Image = My.Resources.Resources.bullet_arrow_down
        Me.Button_DeviceDown.Location = New System.Drawing.Point(475, 67)
        Me.Button_DeviceDown.Name = "Button_DeviceDown"
        Me.Button_DeviceDown.Size = New System.Drawing.Size(45, 43)
        Me.Button_DeviceDown.TabIndex = 5
        Me.Button_DeviceDown.UseVisualStyleBackColor = true
        '
        'Button_DeviceUp
        '
        Me.Button_DeviceUp.Image = My.Resources.Resources.bullet_arrow_up
        Me.Button_DeviceUp.Location = New System.Drawing.Point(475, 19)
        Me.Button_DeviceUp.Name = "Button_DeviceUp"
        Me.Button_DeviceUp.Size = New System.Drawing.Size(45, 43)
        Me.Button_DeviceUp.TabIndex = 4
        Me.Button_DeviceUp.UseVisualStyleBackColor = true
        '
        'Button_F4
        '
        Me.Button_F4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button_F4.Location = New System.Drawing.Point(7, 159)
        Me.Button_F4.Name = "Button_F4"
        Me.Button_F4.Size = New System.Drawing.Size(45, 43)
        Me.Button_F4.TabIndex = 3
        Me.Button_F4.Text = "F4"
        Me.Button_F4.UseVisualStyleBackColor = true
        '
        'Button_F3
        '
        Me.Button_F3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button_F3.Location = New System.Drawing.Point(7, 112)
        Me.Button_F3.Name = "Button_F3"
        Me.Button_F3.Size = New System.Drawing.Size(45, 43)
        Me.Button_F3.TabIndex = 2
        Me.Button_F3.Text = "F3"
        Me.Button_F3.UseVisualStyleBackColor = true
        '
        'Button_F2
        '
        Me.Button_F2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button_F2.Location = New System.Drawing.Point(7, 67)
        Me.Button_F2.Name = "Button_F2"
        Me.Button_F2.Size = New System.Drawing.Size(45, 43)
        Me.Button_F2.TabIndex = 1
        Me.Button_F2.Text = "F2"
        Me.Button_F2.UseVisualStyleBackColor = true
        '
        'Button_F1
        '
        Me.Button_F1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Button_F1.Location = New System.Drawing.Point(7, 19)
        Me.Button_F1.Name = "Button_F1"
        Me.Button_F1.Size = New System.Drawing.Size(45, 43)
        Me.Button_F1.TabIndex = 0
        Me.Button_F1.Text = "F1"
        Me.Button_F1.UseVisualStyleBackColor = true
        '
        'frmDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(951, 552)
        Me.Controls.Add(Me.GroupBox_NameDevice)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox_Number)
        Me.Font = New System.Drawing.Font("SansSerif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "frmDisplay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox_Number.ResumeLayout(false)
        Me.GroupBox_Number.PerformLayout
        Me.Panel_Picture.ResumeLayout(false)
        Me.Panel_Picture.PerformLayout
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel_Label.ResumeLayout(false)
        Me.Panel_Label.PerformLayout
        Me.Panel_Number.ResumeLayout(false)
        Me.Panel_Number.PerformLayout
        CType(Me.checkSigned,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.spinDecimals,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.spinDigits,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Decimals,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Digits,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel_PosDirRev.ResumeLayout(false)
        Me.Panel_PosDirRev.PerformLayout
        CType(Me.NumericUpDownY,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NumericUpDownX,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel_Rect.ResumeLayout(false)
        Me.Panel_Rect.PerformLayout
        Me.Panel_ProgressBar.ResumeLayout(false)
        Me.Panel_ProgressBar.PerformLayout
        Me.Panel_RegType.ResumeLayout(false)
        Me.Panel_RegType.PerformLayout
        CType(Me.RadDropDown_Type,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel_Format.ResumeLayout(false)
        Me.Panel_Format.PerformLayout
        CType(Me.RadDropDown_Format,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox_NameDevice.ResumeLayout(false)
        CType(Me.PictureBox5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Button_AddPage As Button
    Friend WithEvents ListBox_Pages As ListBox
    Friend WithEvents Button_DownPage As Button
    Friend WithEvents Button_UpPage As Button
    Friend WithEvents Button_RemovePage As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Button_Label As Button
    Friend WithEvents ListBox_Objects As ListBox
    Friend WithEvents Button_Redraw As Button
    Friend WithEvents Button_RemoveObject As Button
    Friend WithEvents Button_DownObject As Button
    Friend WithEvents Button_UpObject As Button
    Friend WithEvents Button_AddObject As Button
    Friend WithEvents Button_Picture As Button
    Friend WithEvents Button_ProgressBar As Button
    Friend WithEvents Button_Rectangle As Button
    Friend WithEvents Button_Number As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox_Number As GroupBox
    Friend WithEvents Panel_Label As Panel
    Friend WithEvents Label_Label As Label
    Friend WithEvents TextBox_Label As TextBox
    Friend WithEvents CheckBox_Alternative As CheckBox
    Friend WithEvents Panel_PosDirRev As Panel
    Friend WithEvents Label_Position As Label
    Friend WithEvents Label_PosX As Label
    Friend WithEvents Label_PosY As Label
    Friend WithEvents Label_Direction As Label
    Friend WithEvents RadioButton_DirectionOrizz As RadioButton
    Friend WithEvents RadioButton_DirectionVert As RadioButton
    Friend WithEvents CheckBox_PosReverse As CheckBox
    Friend WithEvents Label_Reverse As Label
    Friend WithEvents Panel_RegType As Panel
    Friend WithEvents Label_Type As Label
    Friend WithEvents TextBox_Reg As TextBox
    Friend WithEvents Label_Reg As Label
    Friend WithEvents Button_Pencil As Button
    Friend WithEvents Button_Check As Button
    Friend WithEvents Panel_Format As Panel
    Friend WithEvents Label_Format As Label
    Friend WithEvents Label_Object As Label
    Friend WithEvents Label_Alternative As Label
    Friend WithEvents TextBox_Alternative As TextBox
    Friend WithEvents Label_Bit As Label
    Friend WithEvents TextBox_Bit As TextBox
    Friend WithEvents GroupBox_NameDevice As GroupBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Button_DeviceNext As Button
    Friend WithEvents Button_DeviceBack As Button
    Friend WithEvents Button_DeviceDown As Button
    Friend WithEvents Button_DeviceUp As Button
    Friend WithEvents Button_F4 As Button
    Friend WithEvents Button_F3 As Button
    Friend WithEvents Button_F2 As Button
    Friend WithEvents Button_F1 As Button
    Friend WithEvents NumericUpDownY As NumericUpDown
    Friend WithEvents NumericUpDownX As NumericUpDown
    Friend WithEvents RadDropDown_Type As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadDropDown_Format As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Panel_Number As System.Windows.Forms.Panel
    Friend WithEvents checkSigned As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents spinDecimals As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents spinDigits As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents Decimals As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Digits As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Panel_Rect As System.Windows.Forms.Panel
    Friend WithEvents TextBox_RectLineWidth As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RectWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label_RectLineWidth As System.Windows.Forms.Label
    Friend WithEvents Label_RectWidth As System.Windows.Forms.Label
    Friend WithEvents TextBox_RectLenght As System.Windows.Forms.TextBox
    Friend WithEvents Lenght_RectLenght As System.Windows.Forms.Label
    Friend WithEvents Panel_ProgressBar As System.Windows.Forms.Panel
    Friend WithEvents TextBox_ProgressBarMIN As System.Windows.Forms.TextBox
    Friend WithEvents Label_MIN As System.Windows.Forms.Label
    Friend WithEvents TextBox_ProgressBarMAX As System.Windows.Forms.TextBox
    Friend WithEvents Label_Max As System.Windows.Forms.Label
    Friend WithEvents TextBox_ProgressBarWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label_Width As System.Windows.Forms.Label
    Friend WithEvents TextBox_ProgressBarLeght As System.Windows.Forms.TextBox
    Friend WithEvents Label_Lenght As System.Windows.Forms.Label
    Friend WithEvents Panel_Picture As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_PicOnDown As System.Windows.Forms.Button
    Friend WithEvents Button_PicOnUp As System.Windows.Forms.Button
    Friend WithEvents Button_PicOffDown As System.Windows.Forms.Button
    Friend WithEvents Button_PicOffUp As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_PictureOff As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
