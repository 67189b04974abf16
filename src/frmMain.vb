Imports System.Drawing.Imaging
Imports System.Data.Odbc
Imports System.Xml
Imports System.IO

Partial Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' STAThread is needed for the common dialogs and the Shell COM object used by this form.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Private Sub bttnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCreate.Click
        Dim i As Integer
        Dim Labels As String
        Dim odb_cmd As Data.Odbc.OdbcCommand
        Dim odb_conn As Data.Odbc.OdbcConnection
        Dim odb_read As Data.Odbc.OdbcDataReader
        Dim myLabels As New Label_Creator
        Dim myLabels_ON As New Label_Creator
        Labels = ""
        'Set the image's width and height from the form 
        If IsNumeric(txtWidth.Text) Then myLabels.Width = txtWidth.Text
        ' A box that is not numeric leaves Height, like Width above, unset on the Label_Creator;
        ' the text is converted on assignment.
        If IsNumeric(txtHeight.Text) Then myLabels.Height = txtHeight.Text
        'Set the image's background color from the form
        myLabels.BackColor = System.Drawing.ColorTranslator.ToHtml(lblBColor.BackColor)
        'Either load the base image, or create a new image
        If txtBaseImagePath.Text <> "" Then
            myLabels.Load_Base_Image(txtBaseImagePath.Text)
        Else
            myLabels.New_Base_Image()
        End If
        'Load the text image
        If txtTextImage.Text <> "" Then
            myLabels.Load_Text_Image(txtTextImage.Text)
        End If
        'Set the image's font size
        If IsNumeric(txtFontSize.Text) Then
            ' IsNumeric accepts decimals and CInt rounds half to even, so "12.5" gives 12 and
            ' "13.5" gives 14.
            myLabels.FontSize = CInt(txtFontSize.Text)
        Else
            myLabels.FontSize = 14
        End If
        'Set the image so suiit changes size with font size
        myLabels.ScaleToFont = chkAutoSize.Checked
        'Set the images side margin
        If IsNumeric(txtMargin.Text) Then
            myLabels.Margin = CInt(txtMargin.Text)
        Else
            myLabels.Margin = 5
        End If
        'Set the images Top margin
        If IsNumeric(txtTopMargin.Text) Then
            myLabels.VerticalMargin = CInt(txtTopMargin.Text)
        Else
            myLabels.VerticalMargin = 5
        End If
        'Set the Font
        If lstFont.SelectedIndex = -1 Then
            myLabels.FontName = "Arial"
        Else
            ' Reading by SelectedIndex gives the family name the list was filled with; with
            ' nothing selected the code above falls back to Arial.
            myLabels.FontName = lstFont.Items.Item(lstFont.SelectedIndex)
        End If
        'Set the Font Color
        myLabels.FontColor = System.Drawing.ColorTranslator.ToHtml(lblColor.BackColor)
        'Bolded Text
        myLabels.Bold = chkBold.Checked
        'Underlined Text
        myLabels.Underline = chkUnderLine.Checked
        'Shadowed Text
        myLabels.Shadowed = chkShadow.Checked
        'Shadowed Text Color and Offset
        myLabels.ShadowedColor = System.Drawing.ColorTranslator.ToHtml(lblShadow.BackColor)
        ' When the offset box is empty or not numeric, ShadowOffset is not set, so the
        ' Label_Creator keeps whatever value it already holds.
        If txtShadowOffset.Text <> "" And IsNumeric(txtShadowOffset.Text) Then myLabels.ShadowOffset = CInt(txtShadowOffset.Text)
        For i = 0 To lstStrings.Items.Count - 1
            ' The list box is sorted, so labels go out in alphabetical order rather than the order
            ' they were added, and query rows always come after them.
            Labels = Labels & lstStrings.Items.Item(i) & vbTab
        Next
        ' The query runs only when a connection string is given; the SQL box is used as typed.
        If txtDataSource.Text <> "" Then
            odb_conn = New OdbcConnection(txtDataSource.Text)
            odb_cmd = New OdbcCommand(txtSQL.Text, odb_conn)
            odb_conn.Open()
            Try
                odb_read = odb_cmd.ExecuteReader
                Do While odb_read.Read
                    ' Only the first column of each row is read, as a string; a row where it is
                    ' NULL gives no label.
                    If Not odb_read.IsDBNull(0) Then Labels = Labels & odb_read.GetString(0) & vbTab
                Loop
            Finally
                ' Closing in Finally releases the reader and connection even when the SQL or
                ' reading a row throws.
                If Not odb_read Is Nothing Then odb_read.Close()
                odb_conn.Close()
            End Try
        End If
        If Labels <> "" Then
            ' Every label, listed or queried, is followed by a tab, so this drops only the last
            ' one; "Home", "About" become "Home<tab>About<tab>" and then "Home<tab>About". With an
            ' empty list and no query, Labels stays "" and is left alone.
            Labels = Labels.Substring(0, Labels.Length - 1)
        End If
        'Set Immediate Labels
        'This class can make multiple images
        'so we need to fill its properties
        'and call it outside the loop
        myLabels.Alignment = cmbAlignment.Text
        myLabels.VerticalAlignment = cmbVAlignment.Text
        myLabels.Smoothing = chkSmoothing.Checked
        ' The type box accepts typed text, so ImageFormat gets whatever string it holds, not only
        ' the four listed.
        myLabels.ImageFormat = cmbImageType.Text
        myLabels.Labels = Labels
        myLabels.Destination = txtDestination.Text
        myLabels.FilePrefix = txtFilePrefix.Text
        myLabels.FileSuffix = txtFileSuffix.Text
        myLabels.Transparency = chkTransparency.Checked
        ' The normal set is written before the On set is configured, so an error in the On
        ' settings still leaves the normal images on disk.
        myLabels.Make_Images()
        ' The On set is made only when an On background path or an On height is given; an On width
        ' alone does not start it.
        If txtBaseImageOnPath.Text <> "" Or txtHeightOn.Text <> "" Then
            'Set the image's width and height from the form 
            If IsNumeric(txtWidthOn.Text) Then myLabels_ON.Width = txtWidthOn.Text
            If IsNumeric(txtHeightOn.Text) Then myLabels_ON.Height = txtHeightOn.Text
            'Set the image's background color from the form
            myLabels_ON.BackColor = System.Drawing.ColorTranslator.ToHtml(lblBColorOn.BackColor)
            'Either load the base image, or create a new image
            If txtBaseImageOnPath.Text <> "" Then
                myLabels_ON.Load_Base_Image(txtBaseImageOnPath.Text)
            Else
                myLabels_ON.New_Base_Image()
            End If
            'Load the text image
            If txtTextImageOn.Text <> "" Then
                myLabels_ON.Load_Text_Image(txtTextImageOn.Text)
            End If
            'Set the image's font size
            If IsNumeric(txtFontSize.Text) Then
                ' Font size, family, margins, alignment, smoothing, format and transparency come
                ' from the shared controls, so both sets differ only in colours, bold, underline,
                ' shadow, size and background.
                myLabels_ON.FontSize = CInt(txtFontSize.Text)
            Else
                myLabels_ON.FontSize = 14
            End If
            'Set the image so suiit changes size with font size
            myLabels_ON.ScaleToFont = chkAutoSize.Checked
            'Set the images side margin
            If IsNumeric(txtMargin.Text) Then
                myLabels_ON.Margin = CInt(txtMargin.Text)
            Else
                myLabels_ON.Margin = 5
            End If
            'Set the images Top margin
            If IsNumeric(txtTopMargin.Text) Then
                myLabels_ON.VerticalMargin = CInt(txtTopMargin.Text)
            Else
                myLabels_ON.VerticalMargin = 5
            End If
            'Set the Font
            If lstFont.SelectedIndex = -1 Then
                myLabels_ON.FontName = "Arial"
            Else
                myLabels_ON.FontName = lstFont.Items.Item(lstFont.SelectedIndex)
            End If
            'Bolded Text
            myLabels_ON.Bold = chkBoldOn.Checked
            'Underlined Text
            myLabels_ON.Underline = chkUnderLineOn.Checked
            'Shadowed Text
            myLabels_ON.Shadowed = chkShadowOn.Checked
            'Shadowed Text Color and Offset
            myLabels_ON.ShadowedColor = System.Drawing.ColorTranslator.ToHtml(lblShadowOn.BackColor)
            If txtShadowOffsetOn.Text <> "" And IsNumeric(txtShadowOffsetOn.Text) Then myLabels_ON.ShadowOffset = CInt(txtShadowOffsetOn.Text)
            'Set Font Color
            myLabels_ON.FontColor = System.Drawing.ColorTranslator.ToHtml(lblColorOn.BackColor)
            'Set Immediate Labels
            'This class creates two sets of images, in order for its properties
            'callable from outside the class, it can only make one image set per
            'instance, therefor we need multiple instances or the On set's labels
            'will be blank, or it will make the On set of images, then the normal set
            'of images over writing the On set of images (date modified will be the same).
            'This needs to happen outside the loop, otherwise you risk prematurely calling
            'the Make_Images function.
            myLabels_ON.Alignment = cmbAlignment.Text
            myLabels_ON.VerticalAlignment = cmbVAlignment.Text
            myLabels_ON.Smoothing = chkSmoothing.Checked
            myLabels_ON.ImageFormat = cmbImageType.Text
            myLabels_ON.Labels = Labels
            myLabels_ON.Destination = txtDestination.Text
            myLabels_ON.FilePrefix = txtFilePrefix.Text
            ' The "_on" suffix keeps the On files apart from the normal set, which shares the same
            ' folder, prefix and labels; a suffix "btn" becomes "btn_on".
            myLabels_ON.FileSuffix = txtFileSuffix.Text & "_on"
            myLabels_ON.Transparency = chkTransparency.Checked
            myLabels_ON.Make_Images()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' The font list holds the families installed on this machine, sorted by the combo box.
        For i = 0 To Drawing.FontFamily.Families.Length - 1
            lstFont.Items.Add(Drawing.FontFamily.Families(i).Name)
        Next
        ' From the designer item lists, index 0 is "Left", index 1 is "Center" and index 0 is
        ' "gif".
        cmbAlignment.SelectedIndex = 0
        cmbVAlignment.SelectedIndex = 1
        cmbImageType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Empty text is ignored and duplicates are allowed; the sorted list places the new entry
    ''' alphabetically.
    ''' </summary>
    Private Sub bttnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAdd.Click
        If txtAdd.Text <> "" Then
            lstStrings.Items.Add(txtAdd.Text)
            txtAdd.Text = ""
            'Set Focus so the user doesn't have
            'to click to continue using form
            txtAdd.Focus()
        End If
    End Sub

    Private Sub cmdRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveItem.Click
        ' SelectedIndex is -1 when nothing is selected.
        If lstStrings.SelectedIndex <> -1 Then
            lstStrings.Items.RemoveAt(lstStrings.SelectedIndex)
        End If
    End Sub

    Private Sub bttnBaseFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnBaseFind.Click
        Dim FileSelect As System.Windows.Forms.DialogResult
        ' OpenFile1 is shared by four Find buttons, so the filter is set again each time.
        OpenFile1.Filter = "Image Files (gif, jpg, bmp, png)|*.gif;*.jpg;*.jpeg;*.bmp;*.png"
        FileSelect = OpenFile1.ShowDialog()
        If FileSelect <> System.Windows.Forms.DialogResult.Cancel Then
            If OpenFile1.FileName <> "" Then
                txtBaseImagePath.Text = OpenFile1.FileName
            End If
        End If
    End Sub

    Private Sub bttnBaseOnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnBaseOnFind.Click
        Dim FileSelect As System.Windows.Forms.DialogResult
        OpenFile1.Filter = "Image Files (gif, jpg, bmp, png)|*.gif;*.jpg;*.jpeg;*.bmp;*.png"
        FileSelect = OpenFile1.ShowDialog()
        If FileSelect <> System.Windows.Forms.DialogResult.Cancel Then
            If OpenFile1.FileName <> "" Then
                txtBaseImageOnPath.Text = OpenFile1.FileName
            End If
        End If
    End Sub

    Private Sub bttnFindFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnFindFolder.Click


        Dim FOLDER_ID As Object
        Dim tmpFol As Object
        Dim oShell As Object
        Dim FolderPath As Object
        Dim Title As Object
        Dim RootFolder As Object

        ' Late-bound COM call to the Windows shell folder picker; these calls on Object only
        ' compile with Option Strict off.
        oShell = CreateObject("Shell.Application")

        FOLDER_ID = &H41
        Title = "Select a folder"
        RootFolder = ""

        'VB.net function browseforfolder (object)
        tmpFol = oShell.BrowseForFolder(Me.Handle, Title, FOLDER_ID, RootFolder)

        ' Nothing means the picker was closed without a choice, and the destination is left as it
        ' was.
        If tmpFol Is Nothing Then
        Else
            FolderPath = tmpFol.Items.Item.Path
            txtDestination.Text = FolderPath
        End If

        tmpFol = Nothing
        oShell = Nothing

    End Sub

    Private Sub GroupStrings_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupStrings.Enter
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Dim i As Integer
        Dim XML As String
        'Load Text 
        XML = "<?xml version=""1.0""?>" & vbCrLf
        XML = XML & "<image_setup>" & vbCrLf
        ' Check boxes are saved as "True" or "False" through ToString.
        XML = XML & "<text>" & vbCrLf
        'Font Name 
        XML = XML & "<font_family>" & lstFont.Text & "</font_family>" & vbCrLf
        'Font Size 
        XML = XML & "<font_size>" & txtFontSize.Text & "</font_size>" & vbCrLf
        'Alignment 
        XML = XML & "<alignment>" & cmbAlignment.Text & "</alignment>" & vbCrLf
        'Left Margin 
        XML = XML & "<margin>" & txtMargin.Text & "</margin>" & vbCrLf
        'VAlignment 
        XML = XML & "<valignment>" & cmbVAlignment.Text & "</valignment>" & vbCrLf
        'Vertical Margin 
        XML = XML & "<vmargin>" & txtTopMargin.Text & "</vmargin>" & vbCrLf
        'Smoothing 
        XML = XML & "<smoothing>" & chkSmoothing.Checked.ToString & "</smoothing>" & vbCrLf
        'AutoSize 
        XML = XML & "<autosize>" & chkAutoSize.Checked.ToString & "</autosize>" & vbCrLf
        'Transparency 
        XML = XML & "<transparency>" & chkTransparency.Checked.ToString & "</transparency>" & vbCrLf
        ' In the image sections below, ToHtml writes known colours by name and others as #RRGGBB,
        ' such as #E0E0E0 for the default shadow grey; FromHtml on load reads both forms.
        XML = XML & "</text>" & vbCrLf
        'Load Source Image
        XML = XML & "<image>" & vbCrLf
        'Base Image Path 
        XML = XML & "<path>" & System.Web.HttpUtility.HtmlEncode(txtBaseImagePath.Text) & "</path>" & vbCrLf
        'Text Image Path
        XML = XML & "<textpath>" & System.Web.HttpUtility.HtmlEncode(txtTextImage.Text) & "</textpath>" & vbCrLf
        'Font Color 
        XML = XML & "<color>" & System.Drawing.ColorTranslator.ToHtml(lblColor.BackColor) & "</color>" & vbCrLf
        'Back Color 
        XML = XML & "<backcolor>" & System.Drawing.ColorTranslator.ToHtml(lblBColor.BackColor) & "</backcolor>" & vbCrLf
        'Width 
        XML = XML & "<width>" & txtWidth.Text & "</width>" & vbCrLf
        'Height 
        XML = XML & "<height>" & txtHeight.Text & "</height>" & vbCrLf
        'Bold 
        XML = XML & "<bold>" & chkBold.Checked.ToString & "</bold>" & vbCrLf
        'Underline  
        XML = XML & "<underline>" & chkUnderLine.Checked.ToString & "</underline>" & vbCrLf
        'Shadow 
        XML = XML & "<shadow>" & chkShadow.Checked.ToString & "</shadow>" & vbCrLf
        'Shadow Color 
        XML = XML & "<shadowcolor>" & System.Drawing.ColorTranslator.ToHtml(lblShadow.BackColor) & "</shadowcolor>" & vbCrLf
        'Shadow Offset  
        XML = XML & "<shadowoffset>" & txtShadowOffset.Text & "</shadowoffset>" & vbCrLf
        XML = XML & "</image>" & vbCrLf
        'Load On Source Image
        XML = XML & "<image_on>" & vbCrLf
        'Base Image Path 
        XML = XML & "<path>" & System.Web.HttpUtility.HtmlEncode(txtBaseImageOnPath.Text) & "</path>" & vbCrLf
        'Text Image Path
        XML = XML & "<textpath>" & System.Web.HttpUtility.HtmlEncode(txtTextImageOn.Text) & "</textpath>" & vbCrLf
        'Font Color 
        XML = XML & "<color>" & System.Drawing.ColorTranslator.ToHtml(lblColorOn.BackColor) & "</color>" & vbCrLf
        'Back Color 
        XML = XML & "<backcolor>" & System.Drawing.ColorTranslator.ToHtml(lblBColorOn.BackColor) & "</backcolor>" & vbCrLf
        'Width 
        XML = XML & "<width>" & txtWidthOn.Text & "</width>" & vbCrLf
        'Height 
        XML = XML & "<height>" & txtHeightOn.Text & "</height>" & vbCrLf
        'Bold 
        XML = XML & "<bold>" & chkBoldOn.Checked.ToString & "</bold>" & vbCrLf
        'Underline  
        XML = XML & "<underline>" & chkUnderLineOn.Checked.ToString & "</underline>" & vbCrLf
        'Shadow 
        XML = XML & "<shadow>" & chkShadowOn.Checked.ToString & "</shadow>" & vbCrLf
        'Shadow Color 
        XML = XML & "<shadowcolor>" & System.Drawing.ColorTranslator.ToHtml(lblShadowOn.BackColor) & "</shadowcolor>" & vbCrLf
        'Shadow Offset  
        XML = XML & "<shadowoffset>" & txtShadowOffsetOn.Text & "</shadowoffset>" & vbCrLf
        XML = XML & "</image_on>" & vbCrLf
        XML = XML & "<labels>" & vbCrLf
        For i = 0 To lstStrings.Items.Count - 1
            ' Labels, paths, the DSN, prefix and suffix are escaped like the SQL below; InnerText on
            ' load decodes them.
            XML = XML & "<label>" & System.Web.HttpUtility.HtmlEncode(lstStrings.Items.Item(i)) & "</label>" & vbCrLf
        Next
        XML = XML & "</labels>" & vbCrLf
        XML = XML & "<sql>" & vbCrLf
        'DSN
        XML = XML & "<sql_dsn>" & System.Web.HttpUtility.HtmlEncode(txtDataSource.Text) & "</sql_dsn>" & vbCrLf
        ' HtmlEncode lets the SQL hold <, >, & and quotes; InnerText decodes them again on load.
        XML = XML & "<sql_string>" & System.Web.HttpUtility.HtmlEncode(txtSQL.Text) & "</sql_string>" & vbCrLf
        XML = XML & "</sql>" & vbCrLf
        XML = XML & "<destination>" & vbCrLf
        XML = XML & "<destination_folder>" & System.Web.HttpUtility.HtmlEncode(txtDestination.Text) & "</destination_folder>" & vbCrLf
        XML = XML & "<image_type>" & cmbImageType.Text & "</image_type>" & vbCrLf
        XML = XML & "<file_prefix>" & System.Web.HttpUtility.HtmlEncode(txtFilePrefix.Text) & "</file_prefix>" & vbCrLf
        XML = XML & "<file_suffix>" & System.Web.HttpUtility.HtmlEncode(txtFileSuffix.Text) & "</file_suffix>" & vbCrLf
        XML = XML & "</destination>" & vbCrLf
        XML = XML & "</image_setup>"
        'Show Dialog Box
        ' Cancel writes nothing. File.CreateText replaces any existing file of that name; an empty
        ' FileName writes nothing.
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim FILE_NAME As String = SaveFileDialog1.FileName
        If FILE_NAME <> "" Then
            Dim objReader As StreamWriter
            objReader = File.CreateText(FILE_NAME)
            objReader.Write(XML)
            objReader.Close()
            Me.Text = "MibeLio Label Generator - " & FILE_NAME
        End If
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim i As Integer 'index 
        Dim XMLDoc As New System.Xml.XmlDocument
        Dim MyNodes As XmlNodeList
        ' With no resolver, loading does not fetch DTDs or other external resources named in the
        ' file.
        XMLDoc.XmlResolver = Nothing
        'Show Dialog Box
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        If OpenFileDialog1.FileName <> "" Then
            ' The list is cleared before the file is parsed, so a file that fails to load still
            ' leaves it empty while every other control keeps its value.
            lstStrings.Items.Clear()
            XMLDoc.Load(OpenFileDialog1.FileName)
            'Load the text values in the text element of xml document
            'These values are in there respective form items, so instead
            'of listing them all twice I list them one as to avoid getting confused.
            MyNodes = XMLDoc.GetElementsByTagName("text")
            ' Only the first <text> element is read. Child tags may come in any order; unknown
            ' tags are skipped and missing ones leave the control as it was.
            For i = 0 To MyNodes.Item(0).ChildNodes.Count - 1
                Dim TagName As String
                TagName = MyNodes.Item(0).ChildNodes(i).Name
                Select Case TagName
                    Case "font_family"
                        ' An empty font, alignment or V alignment keeps the current choice rather
                        ' than blanking the drop-down.
                        If MyNodes.Item(0).ChildNodes(i).InnerText <> "" Then lstFont.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "font_size"
                        txtFontSize.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "alignment"
                        If MyNodes.Item(0).ChildNodes(i).InnerText <> "" Then cmbAlignment.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "margin"
                        txtMargin.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "valignment"
                        If MyNodes.Item(0).ChildNodes(i).InnerText <> "" Then cmbVAlignment.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "vmargin"
                        txtTopMargin.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "autosize"
                        ' Assigning the text converts "True" or "False" to Boolean, which is the
                        ' form Save writes.
                        chkAutoSize.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "transparency"
                        chkTransparency.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "smoothing"
                        chkSmoothing.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                End Select
            Next
            MyNodes = XMLDoc.GetElementsByTagName("sql")
            For i = 0 To MyNodes.Item(0).ChildNodes.Count - 1
                Dim TagName As String
                TagName = MyNodes.Item(0).ChildNodes(i).Name
                Select Case TagName
                    Case "sql_dsn"
                        txtDataSource.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "sql_string"
                        txtSQL.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                End Select
            Next
            'Load Source 
            'Load the values in the image element of xml document
            'It would be best to only call the form elements once
            'rather than seperatly, but that just doesn't seem as
            'clean as this method.
            MyNodes = XMLDoc.GetElementsByTagName("image")
            ' GetElementsByTagName matches whole names, so "image" does not pick up "image_on";
            ' both hold a <path> and <color>, which is why each section is read through its own
            ' parent.
            For i = 0 To MyNodes.Item(0).ChildNodes.Count - 1
                Dim TagName As String
                TagName = MyNodes.Item(0).ChildNodes(i).Name
                Select Case TagName
                    Case "path"
                        txtBaseImagePath.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "textpath"
                        'Load the text image path for the image
                        txtTextImage.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "color"
                        lblColor.BackColor = System.Drawing.ColorTranslator.FromHtml(MyNodes.Item(0).ChildNodes(i).InnerText)
                    Case "width"
                        txtWidth.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "height"
                        txtHeight.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "backcolor"
                        lblBColor.BackColor = System.Drawing.ColorTranslator.FromHtml(MyNodes.Item(0).ChildNodes(i).InnerText)
                    Case "bold"
                        chkBold.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "underline"
                        chkUnderLine.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "shadow"
                        chkShadow.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "shadowcolor"
                        lblShadow.BackColor = System.Drawing.ColorTranslator.FromHtml(MyNodes.Item(0).ChildNodes(i).InnerText)
                    Case "shadowoffset"
                        txtShadowOffset.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                End Select
            Next
            'Load On Source 
            'Load the values in the image_on element of xml document
            MyNodes = XMLDoc.GetElementsByTagName("image_on")
            For i = 0 To MyNodes.Item(0).ChildNodes.Count - 1
                Dim TagName As String
                TagName = MyNodes.Item(0).ChildNodes(i).Name
                Select Case TagName
                    Case "path"
                        txtBaseImageOnPath.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "textpath"
                        txtTextImageOn.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "color"
                        lblColorOn.BackColor = System.Drawing.ColorTranslator.FromHtml(MyNodes.Item(0).ChildNodes(i).InnerText)
                    Case "width"
                        txtWidthOn.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "height"
                        txtHeightOn.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "backcolor"
                        lblBColorOn.BackColor = System.Drawing.ColorTranslator.FromHtml(MyNodes.Item(0).ChildNodes(i).InnerText)
                    Case "bold"
                        chkBoldOn.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "underline"
                        chkUnderLineOn.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "shadow"
                        chkShadowOn.Checked = MyNodes.Item(0).ChildNodes(i).InnerText
                    Case "shadowcolor"
                        lblShadowOn.BackColor = System.Drawing.ColorTranslator.FromHtml(MyNodes.Item(0).ChildNodes(i).InnerText)
                    Case "shadowoffset"
                        txtShadowOffsetOn.Text = MyNodes.Item(0).ChildNodes(i).InnerText
                End Select
            Next
            'Load the labels for the image
            'These are the items in a list
            'box not on in each image individually
            'so to add the items we have to add
            'the items to the list box in the again
            'GUI.
            MyNodes = XMLDoc.GetElementsByTagName("labels")
            For i = 0 To MyNodes.Item(0).ChildNodes.Count - 1
                ' Each child's InnerText becomes one list entry, and the sorted list reorders them
                ' alphabetically.
                lstStrings.Items.Add(MyNodes.Item(0).ChildNodes(i).InnerText)
            Next
            ' These four are found by tag name anywhere in the document, not only under
            ' <destination>, and only the first match is used.
            txtDestination.Text = XMLDoc.GetElementsByTagName("destination_folder").Item(0).InnerText
            cmbImageType.Text = XMLDoc.GetElementsByTagName("image_type").Item(0).InnerText
            txtFilePrefix.Text = XMLDoc.GetElementsByTagName("file_prefix").Item(0).InnerText
            txtFileSuffix.Text = XMLDoc.GetElementsByTagName("file_suffix").Item(0).InnerText
            ' The title shows the loaded file's path, as Save does for the saved one.
            Me.Text = "MibeLio Label Generator - " & OpenFileDialog1.FileName
        End If
        XMLDoc = Nothing
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising FormClosing or FormClosed.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        End
    End Sub

    Private Sub GroupDestination_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ' Resets every setting Save writes, mostly to the designer's starting values, and drops
        ' the file name from the title.
        Me.Text = "MibeLio Label Generator"
        'Copied From disposal of loaded xml file to be used as new create form
        lstFont.SelectedIndex = -1
        txtFontSize.Text = ""
        ' "Left", "Center" and "gif" are the same choices frmMain_Load selects by index.
        cmbAlignment.Text = "Left"
        txtMargin.Text = "5"
        cmbVAlignment.Text = "Center"
        txtTopMargin.Text = "5"
        txtDataSource.Text = ""
        txtSQL.Text = ""
        chkAutoSize.Checked = False
        chkTransparency.Checked = False
        chkSmoothing.Checked = False
        txtBaseImagePath.Text = ""
        txtTextImage.Text = ""
        lblColor.BackColor = System.Drawing.ColorTranslator.FromHtml("#000000")
        lblBColor.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFFFFF")
        txtWidth.Text = ""
        txtHeight.Text = ""
        chkBold.Checked = False
        chkUnderLine.Checked = False
        chkShadow.Checked = False
        ' RGB(224, 224, 224) packs to 224 + 224*256 + 224*65536 = 14737632, and FromWin32 turns
        ' that back into the same grey the designer sets.
        lblShadow.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(224, 224, 224))
        txtShadowOffset.Text = ""
        txtBaseImageOnPath.Text = ""
        txtTextImageOn.Text = ""
        lblColorOn.BackColor = System.Drawing.ColorTranslator.FromHtml("#000000")
        lblBColorOn.BackColor = System.Drawing.ColorTranslator.FromHtml("#FFFFFF")
        txtWidthOn.Text = ""
        txtHeightOn.Text = ""
        chkBoldOn.Checked = False
        chkUnderLineOn.Checked = False
        chkShadowOn.Checked = False
        lblShadowOn.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(224, 224, 224))
        txtShadowOffsetOn.Text = ""
        lstStrings.Items.Clear()
        txtDestination.Text = ""
        cmbImageType.Text = "gif"
        txtFilePrefix.Text = ""
        txtFileSuffix.Text = ""
    End Sub

    Private Sub chkShadow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShadow.CheckedChanged

    End Sub

    Private Sub lblShadow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblShadow.Click
        Dim Dialog_Result As System.Windows.Forms.DialogResult
        Dialog_Result = ColorDialog1.ShowDialog()
        If Dialog_Result = Windows.Forms.DialogResult.Cancel Then

        Else
            lblShadow.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub lblShadowOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblShadowOn.Click
        Dim Dialog_Result As System.Windows.Forms.DialogResult
        Dialog_Result = ColorDialog1.ShowDialog()
        If Dialog_Result = Windows.Forms.DialogResult.Cancel Then

        Else
            lblShadowOn.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Cancel leaves the colour as it was; all swatches share one ColorDialog, so it opens on the
    ''' last colour picked anywhere.
    ''' </summary>
    Private Sub lblColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor.Click
        Dim Dialog_Result As System.Windows.Forms.DialogResult
        Dialog_Result = ColorDialog1.ShowDialog()
        If Dialog_Result = Windows.Forms.DialogResult.Cancel Then

        Else
            lblColor.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub lblColorOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColorOn.Click
        Dim Dialog_Result As System.Windows.Forms.DialogResult
        Dialog_Result = ColorDialog1.ShowDialog()
        If Dialog_Result = Windows.Forms.DialogResult.Cancel Then

        Else
            lblColorOn.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub lblBColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBColor.Click
        Dim Dialog_Result As System.Windows.Forms.DialogResult
        Dialog_Result = ColorDialog1.ShowDialog()
        If Dialog_Result = Windows.Forms.DialogResult.Cancel Then

        Else
            lblBColor.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub lblBColorOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBColorOn.Click
        Dim Dialog_Result As System.Windows.Forms.DialogResult
        Dialog_Result = ColorDialog1.ShowDialog()
        If Dialog_Result = Windows.Forms.DialogResult.Cancel Then

        Else
            lblBColorOn.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub txtBaseImagePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaseImagePath.TextChanged

    End Sub

    Private Sub bttnTextImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnTextImage.Click
        Dim FileSelect As System.Windows.Forms.DialogResult
        OpenFile1.Filter = "Image Files (gif, jpg, bmp, png)|*.gif;*.jpg;*.jpeg;*.bmp;*.png"
        FileSelect = OpenFile1.ShowDialog()

        If FileSelect <> System.Windows.Forms.DialogResult.Cancel Then
            If OpenFile1.FileName <> "" Then
                txtTextImage.Text = OpenFile1.FileName
            End If
        End If
    End Sub

    Private Sub bttnTextImageOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnTextImageOn.Click
        Dim FileSelect As System.Windows.Forms.DialogResult
        OpenFile1.Filter = "Image Files (gif, jpg, bmp, png)|*.gif;*.jpg;*.jpeg;*.bmp;*.png"
        FileSelect = OpenFile1.ShowDialog()

        If FileSelect <> System.Windows.Forms.DialogResult.Cancel Then
            If OpenFile1.FileName <> "" Then
                txtTextImageOn.Text = OpenFile1.FileName
            End If
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub
End Class
