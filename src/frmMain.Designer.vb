Partial Public Class frmMain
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
    Friend WithEvents bttnCreate As System.Windows.Forms.Button
    Friend WithEvents GroupSources As System.Windows.Forms.GroupBox
    Friend WithEvents txtBaseImagePath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupStrings As System.Windows.Forms.GroupBox
    Friend WithEvents bttnAdd As System.Windows.Forms.Button
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents cmdRemoveItem As System.Windows.Forms.Button
    Friend WithEvents lstStrings As System.Windows.Forms.ListBox
    Friend WithEvents OpenFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bttnBaseFind As System.Windows.Forms.Button
    Friend WithEvents lstFont As System.Windows.Forms.ComboBox
    Friend WithEvents lblFontName As System.Windows.Forms.Label
    Friend WithEvents txtFontSize As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents bttnFindFolder As System.Windows.Forms.Button
    Friend WithEvents lblAlignment As System.Windows.Forms.Label
    Friend WithEvents lblMargin As System.Windows.Forms.Label
    Friend WithEvents cmbAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents txtMargin As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoSize As System.Windows.Forms.CheckBox
    Friend WithEvents cmbImageType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bttnBaseOnFind As System.Windows.Forms.Button
    Friend WithEvents txtDataSource As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBaseImageOnPath As System.Windows.Forms.TextBox
    Friend WithEvents lblFontColor As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblFontOnColor As System.Windows.Forms.Label
    Friend WithEvents lblColorOn As System.Windows.Forms.Label
    Friend WithEvents chkBold As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnderLine As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnderLineOn As System.Windows.Forms.CheckBox
    Friend WithEvents chkBoldOn As System.Windows.Forms.CheckBox
    Friend WithEvents lblDestFolder As System.Windows.Forms.Label
    Friend WithEvents lblDestType As System.Windows.Forms.Label
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents chkSmoothing As System.Windows.Forms.CheckBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bttnTextImageOn As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtFilePrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtFileSuffix As System.Windows.Forms.TextBox
    Friend WithEvents groupSQL As System.Windows.Forms.GroupBox
    Friend WithEvents lblFilePrefix As System.Windows.Forms.Label
    Friend WithEvents lblFileSuffix As System.Windows.Forms.Label
    Friend WithEvents txtTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblVAlignment As System.Windows.Forms.Label
    Friend WithEvents cmbVAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents chkTransparency As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabOutput As System.Windows.Forms.TabPage
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents chkShadow As System.Windows.Forms.CheckBox
    Friend WithEvents chkShadowOn As System.Windows.Forms.CheckBox
    Friend WithEvents tabImages As System.Windows.Forms.TabPage
    Friend WithEvents tabText As System.Windows.Forms.TabPage
    Friend WithEvents lblShadow As System.Windows.Forms.Label
    Friend WithEvents lblShadowOn As System.Windows.Forms.Label
    Friend WithEvents txtShadowOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtShadowOffsetOn As System.Windows.Forms.TextBox
    Friend WithEvents lblShadowOffset As System.Windows.Forms.Label
    Friend WithEvents lblShadowOffsetOn As System.Windows.Forms.Label
    Friend WithEvents lblBackcolor As System.Windows.Forms.Label
    Friend WithEvents lblBackColorOn As System.Windows.Forms.Label
    Friend WithEvents lblBColor As System.Windows.Forms.Label
    Friend WithEvents lblBColorOn As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblHeightOn As System.Windows.Forms.Label
    Friend WithEvents lblWidthOn As System.Windows.Forms.Label
    Friend WithEvents txtHeightOn As System.Windows.Forms.TextBox
    Friend WithEvents txtWidthOn As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bttnTextImage As System.Windows.Forms.Button
    Friend WithEvents txtTextImage As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTextImageOn As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bttnCreate = New System.Windows.Forms.Button
        Me.GroupSources = New System.Windows.Forms.GroupBox
        Me.bttnTextImage = New System.Windows.Forms.Button
        Me.txtTextImage = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblWidth = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.lblBColor = New System.Windows.Forms.Label
        Me.lblBackcolor = New System.Windows.Forms.Label
        Me.lblShadowOffset = New System.Windows.Forms.Label
        Me.txtShadowOffset = New System.Windows.Forms.TextBox
        Me.lblShadow = New System.Windows.Forms.Label
        Me.chkShadow = New System.Windows.Forms.CheckBox
        Me.chkUnderLine = New System.Windows.Forms.CheckBox
        Me.chkBold = New System.Windows.Forms.CheckBox
        Me.lblFontColor = New System.Windows.Forms.Label
        Me.lblColor = New System.Windows.Forms.Label
        Me.bttnBaseFind = New System.Windows.Forms.Button
        Me.txtBaseImagePath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupStrings = New System.Windows.Forms.GroupBox
        Me.cmdRemoveItem = New System.Windows.Forms.Button
        Me.bttnAdd = New System.Windows.Forms.Button
        Me.txtAdd = New System.Windows.Forms.TextBox
        Me.lstStrings = New System.Windows.Forms.ListBox
        Me.chkTransparency = New System.Windows.Forms.CheckBox
        Me.lblVAlignment = New System.Windows.Forms.Label
        Me.cmbVAlignment = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTopMargin = New System.Windows.Forms.TextBox
        Me.chkSmoothing = New System.Windows.Forms.CheckBox
        Me.chkAutoSize = New System.Windows.Forms.CheckBox
        Me.txtMargin = New System.Windows.Forms.TextBox
        Me.cmbAlignment = New System.Windows.Forms.ComboBox
        Me.lblMargin = New System.Windows.Forms.Label
        Me.lblAlignment = New System.Windows.Forms.Label
        Me.lstFont = New System.Windows.Forms.ComboBox
        Me.lblFontSize = New System.Windows.Forms.Label
        Me.txtFontSize = New System.Windows.Forms.TextBox
        Me.lblFontName = New System.Windows.Forms.Label
        Me.OpenFile1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.txtFileSuffix = New System.Windows.Forms.TextBox
        Me.txtFilePrefix = New System.Windows.Forms.TextBox
        Me.lblDestFolder = New System.Windows.Forms.Label
        Me.cmbImageType = New System.Windows.Forms.ComboBox
        Me.bttnFindFolder = New System.Windows.Forms.Button
        Me.txtDestination = New System.Windows.Forms.TextBox
        Me.lblDestType = New System.Windows.Forms.Label
        Me.lblFileSuffix = New System.Windows.Forms.Label
        Me.lblFilePrefix = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bttnTextImageOn = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTextImageOn = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblHeightOn = New System.Windows.Forms.Label
        Me.lblWidthOn = New System.Windows.Forms.Label
        Me.txtHeightOn = New System.Windows.Forms.TextBox
        Me.txtWidthOn = New System.Windows.Forms.TextBox
        Me.lblBColorOn = New System.Windows.Forms.Label
        Me.lblBackColorOn = New System.Windows.Forms.Label
        Me.lblShadowOffsetOn = New System.Windows.Forms.Label
        Me.txtShadowOffsetOn = New System.Windows.Forms.TextBox
        Me.lblShadowOn = New System.Windows.Forms.Label
        Me.chkShadowOn = New System.Windows.Forms.CheckBox
        Me.chkUnderLineOn = New System.Windows.Forms.CheckBox
        Me.chkBoldOn = New System.Windows.Forms.CheckBox
        Me.lblFontOnColor = New System.Windows.Forms.Label
        Me.lblColorOn = New System.Windows.Forms.Label
        Me.bttnBaseOnFind = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBaseImageOnPath = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuSave = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabImages = New System.Windows.Forms.TabPage
        Me.tabText = New System.Windows.Forms.TabPage
        Me.groupSQL = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDataSource = New System.Windows.Forms.TextBox
        Me.txtSQL = New System.Windows.Forms.TextBox
        Me.tabOutput = New System.Windows.Forms.TabPage
        Me.GroupSources.SuspendLayout()
        Me.GroupStrings.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabImages.SuspendLayout()
        Me.tabText.SuspendLayout()
        Me.groupSQL.SuspendLayout()
        Me.tabOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'bttnCreate
        '
        Me.bttnCreate.Location = New System.Drawing.Point(24, 152)
        Me.bttnCreate.Name = "bttnCreate"
        Me.bttnCreate.Size = New System.Drawing.Size(216, 24)
        Me.bttnCreate.TabIndex = 4
        Me.bttnCreate.Text = "Create Images"
        '
        'GroupSources
        '
        Me.GroupSources.Controls.Add(Me.bttnTextImage)
        Me.GroupSources.Controls.Add(Me.txtTextImage)
        Me.GroupSources.Controls.Add(Me.Label9)
        Me.GroupSources.Controls.Add(Me.Label8)
        Me.GroupSources.Controls.Add(Me.Label6)
        Me.GroupSources.Controls.Add(Me.lblWidth)
        Me.GroupSources.Controls.Add(Me.txtHeight)
        Me.GroupSources.Controls.Add(Me.txtWidth)
        Me.GroupSources.Controls.Add(Me.lblBColor)
        Me.GroupSources.Controls.Add(Me.lblBackcolor)
        Me.GroupSources.Controls.Add(Me.lblShadowOffset)
        Me.GroupSources.Controls.Add(Me.txtShadowOffset)
        Me.GroupSources.Controls.Add(Me.lblShadow)
        Me.GroupSources.Controls.Add(Me.chkShadow)
        Me.GroupSources.Controls.Add(Me.chkUnderLine)
        Me.GroupSources.Controls.Add(Me.chkBold)
        Me.GroupSources.Controls.Add(Me.lblFontColor)
        Me.GroupSources.Controls.Add(Me.lblColor)
        Me.GroupSources.Controls.Add(Me.bttnBaseFind)
        Me.GroupSources.Controls.Add(Me.txtBaseImagePath)
        Me.GroupSources.Controls.Add(Me.Label1)
        Me.GroupSources.Location = New System.Drawing.Point(8, 8)
        Me.GroupSources.Name = "GroupSources"
        Me.GroupSources.Size = New System.Drawing.Size(232, 240)
        Me.GroupSources.TabIndex = 9
        Me.GroupSources.TabStop = False
        Me.GroupSources.Text = "Source Image"
        '
        'bttnTextImage
        '
        Me.bttnTextImage.Location = New System.Drawing.Point(168, 168)
        Me.bttnTextImage.Name = "bttnTextImage"
        Me.bttnTextImage.Size = New System.Drawing.Size(48, 24)
        Me.bttnTextImage.TabIndex = 49
        Me.bttnTextImage.Text = "Find"
        '
        'txtTextImage
        '
        Me.txtTextImage.Location = New System.Drawing.Point(8, 168)
        Me.txtTextImage.Name = "txtTextImage"
        Me.txtTextImage.Size = New System.Drawing.Size(152, 20)
        Me.txtTextImage.TabIndex = 48
        Me.txtTextImage.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 16)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Text Image Path"
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(8, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 8)
        Me.Label8.TabIndex = 46
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(128, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Height"
        '
        'lblWidth
        '
        Me.lblWidth.Location = New System.Drawing.Point(128, 24)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(40, 16)
        Me.lblWidth.TabIndex = 39
        Me.lblWidth.Text = "Width"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(168, 48)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(48, 20)
        Me.txtHeight.TabIndex = 38
        Me.txtHeight.Text = ""
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(168, 24)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(48, 20)
        Me.txtWidth.TabIndex = 37
        Me.txtWidth.Text = ""
        '
        'lblBColor
        '
        Me.lblBColor.BackColor = System.Drawing.Color.White
        Me.lblBColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBColor.Location = New System.Drawing.Point(80, 24)
        Me.lblBColor.Name = "lblBColor"
        Me.lblBColor.Size = New System.Drawing.Size(40, 16)
        Me.lblBColor.TabIndex = 31
        '
        'lblBackcolor
        '
        Me.lblBackcolor.Location = New System.Drawing.Point(8, 24)
        Me.lblBackcolor.Name = "lblBackcolor"
        Me.lblBackcolor.Size = New System.Drawing.Size(64, 16)
        Me.lblBackcolor.TabIndex = 30
        Me.lblBackcolor.Text = "Back Color"
        '
        'lblShadowOffset
        '
        Me.lblShadowOffset.Location = New System.Drawing.Point(128, 208)
        Me.lblShadowOffset.Name = "lblShadowOffset"
        Me.lblShadowOffset.Size = New System.Drawing.Size(40, 16)
        Me.lblShadowOffset.TabIndex = 29
        Me.lblShadowOffset.Text = "Offset"
        '
        'txtShadowOffset
        '
        Me.txtShadowOffset.Location = New System.Drawing.Point(168, 208)
        Me.txtShadowOffset.Name = "txtShadowOffset"
        Me.txtShadowOffset.Size = New System.Drawing.Size(40, 20)
        Me.txtShadowOffset.TabIndex = 28
        Me.txtShadowOffset.Text = ""
        '
        'lblShadow
        '
        Me.lblShadow.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.lblShadow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShadow.Location = New System.Drawing.Point(80, 208)
        Me.lblShadow.Name = "lblShadow"
        Me.lblShadow.Size = New System.Drawing.Size(32, 16)
        Me.lblShadow.TabIndex = 27
        '
        'chkShadow
        '
        Me.chkShadow.Location = New System.Drawing.Point(8, 208)
        Me.chkShadow.Name = "chkShadow"
        Me.chkShadow.Size = New System.Drawing.Size(72, 16)
        Me.chkShadow.TabIndex = 26
        Me.chkShadow.Text = "Shadow"
        '
        'chkUnderLine
        '
        Me.chkUnderLine.Location = New System.Drawing.Point(56, 128)
        Me.chkUnderLine.Name = "chkUnderLine"
        Me.chkUnderLine.Size = New System.Drawing.Size(72, 16)
        Me.chkUnderLine.TabIndex = 25
        Me.chkUnderLine.Text = "Underline"
        '
        'chkBold
        '
        Me.chkBold.Location = New System.Drawing.Point(8, 128)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(56, 16)
        Me.chkBold.TabIndex = 24
        Me.chkBold.Text = "Bold"
        '
        'lblFontColor
        '
        Me.lblFontColor.Location = New System.Drawing.Point(128, 128)
        Me.lblFontColor.Name = "lblFontColor"
        Me.lblFontColor.Size = New System.Drawing.Size(32, 16)
        Me.lblFontColor.TabIndex = 23
        Me.lblFontColor.Text = "Color"
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.Color.Black
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColor.Location = New System.Drawing.Point(168, 128)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(48, 16)
        Me.lblColor.TabIndex = 22
        '
        'bttnBaseFind
        '
        Me.bttnBaseFind.Location = New System.Drawing.Point(168, 96)
        Me.bttnBaseFind.Name = "bttnBaseFind"
        Me.bttnBaseFind.Size = New System.Drawing.Size(48, 24)
        Me.bttnBaseFind.TabIndex = 8
        Me.bttnBaseFind.Text = "Find"
        '
        'txtBaseImagePath
        '
        Me.txtBaseImagePath.Location = New System.Drawing.Point(8, 96)
        Me.txtBaseImagePath.Name = "txtBaseImagePath"
        Me.txtBaseImagePath.Size = New System.Drawing.Size(152, 20)
        Me.txtBaseImagePath.TabIndex = 5
        Me.txtBaseImagePath.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Background Image Path"
        '
        'GroupStrings
        '
        Me.GroupStrings.Controls.Add(Me.cmdRemoveItem)
        Me.GroupStrings.Controls.Add(Me.bttnAdd)
        Me.GroupStrings.Controls.Add(Me.txtAdd)
        Me.GroupStrings.Controls.Add(Me.lstStrings)
        Me.GroupStrings.Location = New System.Drawing.Point(16, 16)
        Me.GroupStrings.Name = "GroupStrings"
        Me.GroupStrings.Size = New System.Drawing.Size(472, 184)
        Me.GroupStrings.TabIndex = 10
        Me.GroupStrings.TabStop = False
        Me.GroupStrings.Text = "Image Labels"
        '
        'cmdRemoveItem
        '
        Me.cmdRemoveItem.Location = New System.Drawing.Point(184, 56)
        Me.cmdRemoveItem.Name = "cmdRemoveItem"
        Me.cmdRemoveItem.Size = New System.Drawing.Size(168, 24)
        Me.cmdRemoveItem.TabIndex = 10
        Me.cmdRemoveItem.Text = "Remove Selected Item"
        '
        'bttnAdd
        '
        Me.bttnAdd.Location = New System.Drawing.Point(304, 24)
        Me.bttnAdd.Name = "bttnAdd"
        Me.bttnAdd.Size = New System.Drawing.Size(48, 24)
        Me.bttnAdd.TabIndex = 12
        Me.bttnAdd.Text = "Add"
        '
        'txtAdd
        '
        Me.txtAdd.Location = New System.Drawing.Point(184, 24)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(112, 20)
        Me.txtAdd.TabIndex = 11
        Me.txtAdd.Text = ""
        '
        'lstStrings
        '
        Me.lstStrings.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStrings.ItemHeight = 12
        Me.lstStrings.Location = New System.Drawing.Point(8, 24)
        Me.lstStrings.Name = "lstStrings"
        Me.lstStrings.Size = New System.Drawing.Size(168, 148)
        Me.lstStrings.Sorted = True
        Me.lstStrings.TabIndex = 9
        '
        'chkTransparency
        '
        Me.chkTransparency.Location = New System.Drawing.Point(256, 320)
        Me.chkTransparency.Name = "chkTransparency"
        Me.chkTransparency.Size = New System.Drawing.Size(96, 16)
        Me.chkTransparency.TabIndex = 32
        Me.chkTransparency.Text = "Transparency"
        '
        'lblVAlignment
        '
        Me.lblVAlignment.Location = New System.Drawing.Point(8, 344)
        Me.lblVAlignment.Name = "lblVAlignment"
        Me.lblVAlignment.Size = New System.Drawing.Size(72, 16)
        Me.lblVAlignment.TabIndex = 31
        Me.lblVAlignment.Text = "V Alignment"
        '
        'cmbVAlignment
        '
        Me.cmbVAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVAlignment.Items.AddRange(New Object() {"Top", "Center"})
        Me.cmbVAlignment.Location = New System.Drawing.Point(80, 344)
        Me.cmbVAlignment.Name = "cmbVAlignment"
        Me.cmbVAlignment.Size = New System.Drawing.Size(88, 21)
        Me.cmbVAlignment.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 392)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Top Margin"
        '
        'txtTopMargin
        '
        Me.txtTopMargin.Location = New System.Drawing.Point(80, 392)
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.Size = New System.Drawing.Size(48, 20)
        Me.txtTopMargin.TabIndex = 28
        Me.txtTopMargin.Text = "5"
        '
        'chkSmoothing
        '
        Me.chkSmoothing.Location = New System.Drawing.Point(256, 272)
        Me.chkSmoothing.Name = "chkSmoothing"
        Me.chkSmoothing.Size = New System.Drawing.Size(104, 16)
        Me.chkSmoothing.TabIndex = 27
        Me.chkSmoothing.Text = "Text Smoothing"
        '
        'chkAutoSize
        '
        Me.chkAutoSize.Location = New System.Drawing.Point(256, 296)
        Me.chkAutoSize.Name = "chkAutoSize"
        Me.chkAutoSize.Size = New System.Drawing.Size(136, 16)
        Me.chkAutoSize.TabIndex = 26
        Me.chkAutoSize.Text = "Autosize X Axis"
        '
        'txtMargin
        '
        Me.txtMargin.Location = New System.Drawing.Point(80, 368)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.Size = New System.Drawing.Size(48, 20)
        Me.txtMargin.TabIndex = 25
        Me.txtMargin.Text = "5"
        '
        'cmbAlignment
        '
        Me.cmbAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlignment.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.cmbAlignment.Location = New System.Drawing.Point(80, 320)
        Me.cmbAlignment.Name = "cmbAlignment"
        Me.cmbAlignment.Size = New System.Drawing.Size(88, 21)
        Me.cmbAlignment.TabIndex = 24
        '
        'lblMargin
        '
        Me.lblMargin.Location = New System.Drawing.Point(8, 368)
        Me.lblMargin.Name = "lblMargin"
        Me.lblMargin.Size = New System.Drawing.Size(64, 16)
        Me.lblMargin.TabIndex = 22
        Me.lblMargin.Text = "Left Margin"
        '
        'lblAlignment
        '
        Me.lblAlignment.Location = New System.Drawing.Point(8, 320)
        Me.lblAlignment.Name = "lblAlignment"
        Me.lblAlignment.Size = New System.Drawing.Size(64, 16)
        Me.lblAlignment.TabIndex = 21
        Me.lblAlignment.Text = "Alignment"
        '
        'lstFont
        '
        Me.lstFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFont.Location = New System.Drawing.Point(80, 272)
        Me.lstFont.Name = "lstFont"
        Me.lstFont.Size = New System.Drawing.Size(160, 21)
        Me.lstFont.Sorted = True
        Me.lstFont.TabIndex = 13
        '
        'lblFontSize
        '
        Me.lblFontSize.Location = New System.Drawing.Point(8, 296)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(56, 16)
        Me.lblFontSize.TabIndex = 16
        Me.lblFontSize.Text = "Font Size"
        '
        'txtFontSize
        '
        Me.txtFontSize.Location = New System.Drawing.Point(80, 296)
        Me.txtFontSize.Name = "txtFontSize"
        Me.txtFontSize.Size = New System.Drawing.Size(32, 20)
        Me.txtFontSize.TabIndex = 15
        Me.txtFontSize.Text = ""
        '
        'lblFontName
        '
        Me.lblFontName.Location = New System.Drawing.Point(8, 272)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(72, 16)
        Me.lblFontName.TabIndex = 14
        Me.lblFontName.Text = "Font Family"
        '
        'txtFileSuffix
        '
        Me.txtFileSuffix.Location = New System.Drawing.Point(248, 64)
        Me.txtFileSuffix.Name = "txtFileSuffix"
        Me.txtFileSuffix.Size = New System.Drawing.Size(64, 20)
        Me.txtFileSuffix.TabIndex = 6
        Me.txtFileSuffix.Text = ""
        '
        'txtFilePrefix
        '
        Me.txtFilePrefix.Location = New System.Drawing.Point(96, 64)
        Me.txtFilePrefix.Name = "txtFilePrefix"
        Me.txtFilePrefix.Size = New System.Drawing.Size(64, 20)
        Me.txtFilePrefix.TabIndex = 5
        Me.txtFilePrefix.Text = ""
        '
        'lblDestFolder
        '
        Me.lblDestFolder.Location = New System.Drawing.Point(24, 32)
        Me.lblDestFolder.Name = "lblDestFolder"
        Me.lblDestFolder.Size = New System.Drawing.Size(48, 16)
        Me.lblDestFolder.TabIndex = 3
        Me.lblDestFolder.Text = "Folder"
        '
        'cmbImageType
        '
        Me.cmbImageType.Items.AddRange(New Object() {"gif", "jpeg", "bmp", "png"})
        Me.cmbImageType.Location = New System.Drawing.Point(96, 120)
        Me.cmbImageType.Name = "cmbImageType"
        Me.cmbImageType.Size = New System.Drawing.Size(88, 21)
        Me.cmbImageType.TabIndex = 2
        '
        'bttnFindFolder
        '
        Me.bttnFindFolder.Location = New System.Drawing.Point(352, 32)
        Me.bttnFindFolder.Name = "bttnFindFolder"
        Me.bttnFindFolder.Size = New System.Drawing.Size(48, 24)
        Me.bttnFindFolder.TabIndex = 1
        Me.bttnFindFolder.Text = "Find"
        '
        'txtDestination
        '
        Me.txtDestination.Location = New System.Drawing.Point(96, 32)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(248, 20)
        Me.txtDestination.TabIndex = 0
        Me.txtDestination.Text = ""
        '
        'lblDestType
        '
        Me.lblDestType.Location = New System.Drawing.Point(24, 120)
        Me.lblDestType.Name = "lblDestType"
        Me.lblDestType.Size = New System.Drawing.Size(56, 16)
        Me.lblDestType.TabIndex = 4
        Me.lblDestType.Text = "File Type"
        '
        'lblFileSuffix
        '
        Me.lblFileSuffix.Location = New System.Drawing.Point(176, 64)
        Me.lblFileSuffix.Name = "lblFileSuffix"
        Me.lblFileSuffix.Size = New System.Drawing.Size(64, 16)
        Me.lblFileSuffix.TabIndex = 8
        Me.lblFileSuffix.Text = "File Suffix"
        '
        'lblFilePrefix
        '
        Me.lblFilePrefix.Location = New System.Drawing.Point(24, 64)
        Me.lblFilePrefix.Name = "lblFilePrefix"
        Me.lblFilePrefix.Size = New System.Drawing.Size(64, 16)
        Me.lblFilePrefix.TabIndex = 7
        Me.lblFilePrefix.Text = "File Prefix"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bttnTextImageOn)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtTextImageOn)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblHeightOn)
        Me.GroupBox1.Controls.Add(Me.lblWidthOn)
        Me.GroupBox1.Controls.Add(Me.txtHeightOn)
        Me.GroupBox1.Controls.Add(Me.txtWidthOn)
        Me.GroupBox1.Controls.Add(Me.lblBColorOn)
        Me.GroupBox1.Controls.Add(Me.lblBackColorOn)
        Me.GroupBox1.Controls.Add(Me.lblShadowOffsetOn)
        Me.GroupBox1.Controls.Add(Me.txtShadowOffsetOn)
        Me.GroupBox1.Controls.Add(Me.lblShadowOn)
        Me.GroupBox1.Controls.Add(Me.chkShadowOn)
        Me.GroupBox1.Controls.Add(Me.chkUnderLineOn)
        Me.GroupBox1.Controls.Add(Me.chkBoldOn)
        Me.GroupBox1.Controls.Add(Me.lblFontOnColor)
        Me.GroupBox1.Controls.Add(Me.lblColorOn)
        Me.GroupBox1.Controls.Add(Me.bttnBaseOnFind)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBaseImageOnPath)
        Me.GroupBox1.Location = New System.Drawing.Point(248, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 240)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Source On Image"
        '
        'bttnTextImageOn
        '
        Me.bttnTextImageOn.Location = New System.Drawing.Point(168, 168)
        Me.bttnTextImageOn.Name = "bttnTextImageOn"
        Me.bttnTextImageOn.Size = New System.Drawing.Size(48, 24)
        Me.bttnTextImageOn.TabIndex = 48
        Me.bttnTextImageOn.Text = "Find"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Text Image On Path"
        '
        'txtTextImageOn
        '
        Me.txtTextImageOn.Location = New System.Drawing.Point(8, 168)
        Me.txtTextImageOn.Name = "txtTextImageOn"
        Me.txtTextImageOn.Size = New System.Drawing.Size(152, 20)
        Me.txtTextImageOn.TabIndex = 46
        Me.txtTextImageOn.Text = ""
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(8, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(208, 8)
        Me.Label7.TabIndex = 45
        '
        'lblHeightOn
        '
        Me.lblHeightOn.Location = New System.Drawing.Point(128, 48)
        Me.lblHeightOn.Name = "lblHeightOn"
        Me.lblHeightOn.Size = New System.Drawing.Size(40, 16)
        Me.lblHeightOn.TabIndex = 44
        Me.lblHeightOn.Text = "Height"
        '
        'lblWidthOn
        '
        Me.lblWidthOn.Location = New System.Drawing.Point(128, 24)
        Me.lblWidthOn.Name = "lblWidthOn"
        Me.lblWidthOn.Size = New System.Drawing.Size(40, 16)
        Me.lblWidthOn.TabIndex = 43
        Me.lblWidthOn.Text = "Width"
        '
        'txtHeightOn
        '
        Me.txtHeightOn.Location = New System.Drawing.Point(168, 48)
        Me.txtHeightOn.Name = "txtHeightOn"
        Me.txtHeightOn.Size = New System.Drawing.Size(48, 20)
        Me.txtHeightOn.TabIndex = 42
        Me.txtHeightOn.Text = ""
        '
        'txtWidthOn
        '
        Me.txtWidthOn.Location = New System.Drawing.Point(168, 24)
        Me.txtWidthOn.Name = "txtWidthOn"
        Me.txtWidthOn.Size = New System.Drawing.Size(48, 20)
        Me.txtWidthOn.TabIndex = 41
        Me.txtWidthOn.Text = ""
        '
        'lblBColorOn
        '
        Me.lblBColorOn.BackColor = System.Drawing.Color.White
        Me.lblBColorOn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBColorOn.Location = New System.Drawing.Point(80, 24)
        Me.lblBColorOn.Name = "lblBColorOn"
        Me.lblBColorOn.Size = New System.Drawing.Size(40, 16)
        Me.lblBColorOn.TabIndex = 34
        '
        'lblBackColorOn
        '
        Me.lblBackColorOn.Location = New System.Drawing.Point(8, 24)
        Me.lblBackColorOn.Name = "lblBackColorOn"
        Me.lblBackColorOn.Size = New System.Drawing.Size(64, 16)
        Me.lblBackColorOn.TabIndex = 33
        Me.lblBackColorOn.Text = "Back Color"
        '
        'lblShadowOffsetOn
        '
        Me.lblShadowOffsetOn.Location = New System.Drawing.Point(128, 208)
        Me.lblShadowOffsetOn.Name = "lblShadowOffsetOn"
        Me.lblShadowOffsetOn.Size = New System.Drawing.Size(40, 16)
        Me.lblShadowOffsetOn.TabIndex = 32
        Me.lblShadowOffsetOn.Text = "Offset"
        '
        'txtShadowOffsetOn
        '
        Me.txtShadowOffsetOn.Location = New System.Drawing.Point(168, 208)
        Me.txtShadowOffsetOn.Name = "txtShadowOffsetOn"
        Me.txtShadowOffsetOn.Size = New System.Drawing.Size(40, 20)
        Me.txtShadowOffsetOn.TabIndex = 31
        Me.txtShadowOffsetOn.Text = ""
        '
        'lblShadowOn
        '
        Me.lblShadowOn.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.lblShadowOn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShadowOn.Location = New System.Drawing.Point(80, 208)
        Me.lblShadowOn.Name = "lblShadowOn"
        Me.lblShadowOn.Size = New System.Drawing.Size(32, 16)
        Me.lblShadowOn.TabIndex = 30
        '
        'chkShadowOn
        '
        Me.chkShadowOn.Location = New System.Drawing.Point(8, 208)
        Me.chkShadowOn.Name = "chkShadowOn"
        Me.chkShadowOn.Size = New System.Drawing.Size(72, 16)
        Me.chkShadowOn.TabIndex = 29
        Me.chkShadowOn.Text = "Shadow"
        '
        'chkUnderLineOn
        '
        Me.chkUnderLineOn.Location = New System.Drawing.Point(56, 128)
        Me.chkUnderLineOn.Name = "chkUnderLineOn"
        Me.chkUnderLineOn.Size = New System.Drawing.Size(72, 16)
        Me.chkUnderLineOn.TabIndex = 28
        Me.chkUnderLineOn.Text = "Underline"
        '
        'chkBoldOn
        '
        Me.chkBoldOn.Location = New System.Drawing.Point(8, 128)
        Me.chkBoldOn.Name = "chkBoldOn"
        Me.chkBoldOn.Size = New System.Drawing.Size(56, 16)
        Me.chkBoldOn.TabIndex = 27
        Me.chkBoldOn.Text = "Bold"
        '
        'lblFontOnColor
        '
        Me.lblFontOnColor.Location = New System.Drawing.Point(128, 128)
        Me.lblFontOnColor.Name = "lblFontOnColor"
        Me.lblFontOnColor.Size = New System.Drawing.Size(32, 16)
        Me.lblFontOnColor.TabIndex = 26
        Me.lblFontOnColor.Text = "Color"
        '
        'lblColorOn
        '
        Me.lblColorOn.BackColor = System.Drawing.Color.Black
        Me.lblColorOn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorOn.Location = New System.Drawing.Point(168, 128)
        Me.lblColorOn.Name = "lblColorOn"
        Me.lblColorOn.Size = New System.Drawing.Size(48, 16)
        Me.lblColorOn.TabIndex = 25
        '
        'bttnBaseOnFind
        '
        Me.bttnBaseOnFind.Location = New System.Drawing.Point(168, 96)
        Me.bttnBaseOnFind.Name = "bttnBaseOnFind"
        Me.bttnBaseOnFind.Size = New System.Drawing.Size(48, 24)
        Me.bttnBaseOnFind.TabIndex = 12
        Me.bttnBaseOnFind.Text = "Find"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Background Image On Path"
        '
        'txtBaseImageOnPath
        '
        Me.txtBaseImageOnPath.Location = New System.Drawing.Point(8, 96)
        Me.txtBaseImageOnPath.Name = "txtBaseImageOnPath"
        Me.txtBaseImageOnPath.Size = New System.Drawing.Size(152, 20)
        Me.txtBaseImageOnPath.TabIndex = 10
        Me.txtBaseImageOnPath.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuExit})
        Me.MenuItem1.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Text = "Open..."
        '
        'mnuSave
        '
        Me.mnuSave.Index = 2
        Me.mnuSave.Text = "Save..."
        '
        'mnuExit
        '
        Me.mnuExit.Index = 3
        Me.mnuExit.Text = "Exit"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "XML File (*.xml)|*.xml"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "XML File (*.xml)|*.xml"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabImages)
        Me.TabControl1.Controls.Add(Me.tabText)
        Me.TabControl1.Controls.Add(Me.tabOutput)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(512, 460)
        Me.TabControl1.TabIndex = 26
        '
        'tabImages
        '
        Me.tabImages.Controls.Add(Me.GroupSources)
        Me.tabImages.Controls.Add(Me.GroupBox1)
        Me.tabImages.Controls.Add(Me.Label3)
        Me.tabImages.Controls.Add(Me.txtTopMargin)
        Me.tabImages.Controls.Add(Me.chkSmoothing)
        Me.tabImages.Controls.Add(Me.chkAutoSize)
        Me.tabImages.Controls.Add(Me.txtMargin)
        Me.tabImages.Controls.Add(Me.cmbAlignment)
        Me.tabImages.Controls.Add(Me.lblMargin)
        Me.tabImages.Controls.Add(Me.lblAlignment)
        Me.tabImages.Controls.Add(Me.lstFont)
        Me.tabImages.Controls.Add(Me.lblFontSize)
        Me.tabImages.Controls.Add(Me.txtFontSize)
        Me.tabImages.Controls.Add(Me.lblFontName)
        Me.tabImages.Controls.Add(Me.chkTransparency)
        Me.tabImages.Controls.Add(Me.lblVAlignment)
        Me.tabImages.Controls.Add(Me.cmbVAlignment)
        Me.tabImages.Location = New System.Drawing.Point(4, 22)
        Me.tabImages.Name = "tabImages"
        Me.tabImages.Size = New System.Drawing.Size(504, 434)
        Me.tabImages.TabIndex = 0
        Me.tabImages.Text = "Image Source"
        '
        'tabText
        '
        Me.tabText.Controls.Add(Me.groupSQL)
        Me.tabText.Controls.Add(Me.GroupStrings)
        Me.tabText.Location = New System.Drawing.Point(4, 22)
        Me.tabText.Name = "tabText"
        Me.tabText.Size = New System.Drawing.Size(504, 434)
        Me.tabText.TabIndex = 1
        Me.tabText.Text = "Text Source"
        '
        'groupSQL
        '
        Me.groupSQL.Controls.Add(Me.Label5)
        Me.groupSQL.Controls.Add(Me.Label4)
        Me.groupSQL.Controls.Add(Me.txtDataSource)
        Me.groupSQL.Controls.Add(Me.txtSQL)
        Me.groupSQL.Location = New System.Drawing.Point(16, 216)
        Me.groupSQL.Name = "groupSQL"
        Me.groupSQL.Size = New System.Drawing.Size(472, 192)
        Me.groupSQL.TabIndex = 33
        Me.groupSQL.TabStop = False
        Me.groupSQL.Text = "SQL Label Source"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Connection String"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Connection String"
        '
        'txtDataSource
        '
        Me.txtDataSource.Location = New System.Drawing.Point(8, 40)
        Me.txtDataSource.Name = "txtDataSource"
        Me.txtDataSource.Size = New System.Drawing.Size(440, 20)
        Me.txtDataSource.TabIndex = 1
        Me.txtDataSource.Text = ""
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(8, 88)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(440, 88)
        Me.txtSQL.TabIndex = 0
        Me.txtSQL.Text = ""
        '
        'tabOutput
        '
        Me.tabOutput.Controls.Add(Me.lblDestFolder)
        Me.tabOutput.Controls.Add(Me.cmbImageType)
        Me.tabOutput.Controls.Add(Me.bttnFindFolder)
        Me.tabOutput.Controls.Add(Me.txtDestination)
        Me.tabOutput.Controls.Add(Me.lblDestType)
        Me.tabOutput.Controls.Add(Me.lblFileSuffix)
        Me.tabOutput.Controls.Add(Me.lblFilePrefix)
        Me.tabOutput.Controls.Add(Me.txtFileSuffix)
        Me.tabOutput.Controls.Add(Me.txtFilePrefix)
        Me.tabOutput.Controls.Add(Me.bttnCreate)
        Me.tabOutput.Location = New System.Drawing.Point(4, 22)
        Me.tabOutput.Name = "tabOutput"
        Me.tabOutput.Size = New System.Drawing.Size(504, 434)
        Me.tabOutput.TabIndex = 2
        Me.tabOutput.Text = "Output"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(528, 478)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.Text = "MibeLio Label Generator"
        Me.GroupSources.ResumeLayout(False)
        Me.GroupStrings.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabImages.ResumeLayout(False)
        Me.tabText.ResumeLayout(False)
        Me.groupSQL.ResumeLayout(False)
        Me.tabOutput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
