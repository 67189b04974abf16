Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frmMain as its user does: made and shown as Sub Main makes it, controls set, buttons
''' pressed, and each modal dialog answered from a timer while it is open.
''' </summary>
Module FormDriver
    Function OpenForm() As Label_Generator.frmMain
        Dim frm As New Label_Generator.frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>Runs click and hands the modal dialog it opens to answer.</summary>
    Sub WithDialog(ByVal click As Action, ByVal answer As Action(Of Form))
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                 If dlg IsNot Nothing Then
                                     tmr.Stop()
                                     answer(dlg)
                                 End If
                             End Sub
        tmr.Start()
        click()
        tmr.Dispose()
    End Sub

    ''' <summary>Runs click, types file into the file dialog it opens and presses button.</summary>
    Sub ChooseFile(ByVal click As Action, ByVal file As String, ByVal button As String)
        WithDialog(click, Sub(dlg)
                              AllControls(dlg).OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                              Press(dlg, button)
                          End Sub)
    End Sub

    Sub Press(ByVal dlg As Form, ByVal button As String)
        AllControls(dlg).OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Sub

    Function Swatches(ByVal frm As Label_Generator.frmMain) As Label()
        Return {frm.lblColor, frm.lblBColor, frm.lblShadow, frm.lblColorOn, frm.lblBColorOn, frm.lblShadowOn}
    End Function

    ''' <summary>The colour swatches are labels, which have no PerformClick.</summary>
    Sub ClickLabel(ByVal lbl As Label)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lbl, {EventArgs.Empty})
    End Sub

    Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In AllControls(c)
                Yield d
            Next
        Next
    End Function

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "labels-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Lists the labels, presses Create Images on the Output tab and returns the folder.</summary>
    Function CreateImages(ByVal frm As Label_Generator.frmMain, ByVal ParamArray labels() As String) As String
        Dim folder As String = NewFolder()
        frm.lstStrings.Items.AddRange(labels)
        frm.txtDestination.Text = folder
        frm.TabControl1.SelectedTab = frm.tabOutput
        frm.bttnCreate.PerformClick()
        Return folder
    End Function

    ''' <summary>The font and file type that the pixel tests draw with.</summary>
    Sub UsePng(ByVal frm As Label_Generator.frmMain)
        frm.lstFont.Text = "DejaVu Sans"
        frm.txtFontSize.Text = "16"
        frm.cmbImageType.Text = "png"
    End Sub

    ''' <summary>Makes the png of label "Home" with the settings that setup gives the form.</summary>
    Function Draw(ByVal setup As Action(Of Label_Generator.frmMain)) As Bitmap
        Using frm As Label_Generator.frmMain = OpenForm()
            UsePng(frm)
            setup(frm)
            Return New Bitmap(Path.Combine(CreateImages(frm, "Home"), "Home.png"))
        End Using
    End Function

    ''' <summary>The smallest rectangle that holds every pixel that fits.</summary>
    Function Bounds(ByVal bmp As Bitmap, ByVal fits As Func(Of Color, Boolean)) As Rectangle
        Dim r As Rectangle = Rectangle.Empty
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                If fits(bmp.GetPixel(x, y)) Then
                    r = If(r.IsEmpty, New Rectangle(x, y, 1, 1), Rectangle.Union(r, New Rectangle(x, y, 1, 1)))
                End If
            Next
        Next
        Return r
    End Function

    Function Count(ByVal bmp As Bitmap, ByVal fits As Func(Of Color, Boolean)) As Integer
        Count = 0
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                If fits(bmp.GetPixel(x, y)) Then Count += 1
            Next
        Next
    End Function

    ''' <summary>Writes a png of one colour and returns its path.</summary>
    Function SolidImage(ByVal fill As Color, ByVal width As Integer, ByVal height As Integer) As String
        Dim file As String = Path.Combine(NewFolder(), "solid.png")
        Using bmp As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(fill)
            End Using
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    Function Pixels(ByVal bmp As Bitmap) As Integer()
        Return (From y In Enumerable.Range(0, bmp.Height) From x In Enumerable.Range(0, bmp.Width) Select bmp.GetPixel(x, y).ToArgb()).ToArray()
    End Function

    Function Dark(ByVal c As Color) As Boolean
        Return c.A > 128 AndAlso c.R < 100 AndAlso c.G < 100 AndAlso c.B < 100
    End Function
End Module
