''' <summary>
''' Round-trips the form's settings through a file. Fill gives every setting a distinct value and
''' Settings reads them back as a flat list of strings. The tests compare that list after Save and
''' then Open on a new form, check that cancelled dialogs change nothing, and check what New resets.
''' </summary>
Public Class SettingsFileTests
    Private Function Boxes(ByVal frm As Label_Generator.frmMain) As IEnumerable(Of TextBox)
        ' txtAdd is excluded, so neither Fill nor Settings touches it.
        Return AllControls(frm).OfType(Of TextBox)().Where(Function(b) b.Name.StartsWith("txt") AndAlso b IsNot frm.txtAdd)
    End Function

    ''' <summary>Gives every setting that Save writes a value of its own.</summary>
    Private Sub Fill(ByVal frm As Label_Generator.frmMain)
        For Each box In Boxes(frm)
            ' Each box's text becomes its own name, so a value restored into the wrong box is
            ' caught.
            box.Text = box.Name
        Next
        Dim i As Integer = 0
        For Each check In AllControls(frm).OfType(Of CheckBox)()
            i += 1
            ' Checkboxes alternate unchecked and checked, so swapping any two neighbours shows up.
            check.Checked = i Mod 2 = 0
        Next
        For i = 0 To 5
            ' Red values 0, 40 and so on up to 200 give the six swatches distinct colours.
            Swatches(frm)(i).BackColor = Color.FromArgb(40 * i, 50, 60)
        Next
        ' The query contains "<" and ">", the appended " & <" goes into the path boxes, and the
        ' items "Q&A" and "<Back" go into the list. Together they check that characters special in
        ' XML survive the file.
        frm.txtSQL.Text = "SELECT name FROM pages WHERE rank < 3 AND rank > 1"
        frm.lstFont.Text = "DejaVu Sans Mono"
        frm.cmbAlignment.Text = "Right"
        frm.cmbVAlignment.Text = "Top"
        frm.cmbImageType.Text = "png"
        For Each box In {frm.txtBaseImagePath, frm.txtTextImage, frm.txtBaseImageOnPath, frm.txtTextImageOn, frm.txtDataSource, frm.txtDestination, frm.txtFilePrefix, frm.txtFileSuffix}
            box.Text &= " & <"
        Next
        frm.lstStrings.Items.AddRange({"Home", "Q&A", "<Back"})
    End Sub

    Private Function Settings(ByVal frm As Label_Generator.frmMain) As String()
        ' Text boxes, checkboxes and swatches appear as name=value, so a mismatch points to the
        ' control. The combo texts and list items follow in order.
        Return Boxes(frm).Select(Function(b) b.Name & "=" & b.Text) _
            .Concat(AllControls(frm).OfType(Of CheckBox)().Select(Function(c) c.Name & "=" & c.Checked)) _
            .Concat(Swatches(frm).Select(Function(s) s.Name & "=" & s.BackColor.ToArgb())) _
            .Concat({frm.lstFont.Text, frm.cmbAlignment.Text, frm.cmbVAlignment.Text, frm.cmbImageType.Text}) _
            .Concat(frm.lstStrings.Items.Cast(Of String)()).ToArray()
    End Function

    <Fact>
    Public Sub OpenRestoresEverySettingThatSaveWrote()
        Dim file As String = Path.Combine(NewFolder(), "setup.xml")
        Dim saved() As String
        Using frm = OpenForm()
            Fill(frm)
            saved = Settings(frm)
            ChooseFile(AddressOf frm.mnuSave.PerformClick, file, "Save")
            ' After Save, the window title ends in " - " followed by the file path.
            Assert.EndsWith(" - " & file, frm.Text)
        End Using
        Using frm = OpenForm()
            ChooseFile(AddressOf frm.mnuOpen.PerformClick, file, "Open")
            ' The second form starts with no settings of its own, so every matching value came
            ' from the file.
            Assert.Equal(saved, Settings(frm))
            Assert.EndsWith(" - " & file, frm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CancellingSaveOrOpenKeepsTheFileAndTheEdits()
        Dim setup As String = Path.Combine(NewFolder(), "setup.xml")
        Using frm = OpenForm()
            frm.lstStrings.Items.Add("Home")
            ChooseFile(AddressOf frm.mnuSave.PerformClick, setup, "Save")
            ChooseFile(AddressOf frm.mnuOpen.PerformClick, setup, "Open")
            ' written is read after a Save and Open. Adding About and then cancelling Save must
            ' leave the file unchanged, and cancelling Open must keep the unsaved About, listed
            ' first because the list sorts.
            Dim written As String = File.ReadAllText(setup)
            frm.lstStrings.Items.Add("About")
            WithDialog(AddressOf frm.mnuSave.PerformClick, Sub(dlg) Press(dlg, "Cancel"))
            Assert.Equal(written, File.ReadAllText(setup))
            WithDialog(AddressOf frm.mnuOpen.PerformClick, Sub(dlg) Press(dlg, "Cancel"))
            Assert.Equal({"About", "Home"}, frm.lstStrings.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub NewResetsEverySetting()
        Using frm = OpenForm()
            Dim title As String = frm.Text
            Fill(frm)
            frm.Text = "changed"
            frm.mnuNew.PerformClick()
            ' New empties every text box except the two margins, which return to "5", and unchecks
            ' every checkbox.
            Assert.Equal(Boxes(frm).Select(Function(b) If(b Is frm.txtMargin OrElse b Is frm.txtTopMargin, "5", "")), Boxes(frm).Select(Function(b) b.Text))
            Assert.DoesNotContain(AllControls(frm).OfType(Of CheckBox)(), Function(c) c.Checked)
            Dim grey As Color = Color.FromArgb(224, 224, 224)
            ' Both sets of swatches return to black text, a white background and a light grey
            ' shadow.
            Assert.Equal({Color.Black, Color.White, grey, Color.Black, Color.White, grey}.Select(Function(c) c.ToArgb()), Swatches(frm).Select(Function(s) s.BackColor.ToArgb()))
            Assert.Equal({"", "Left", "Center", "gif"}, {frm.lstFont.Text, frm.cmbAlignment.Text, frm.cmbVAlignment.Text, frm.cmbImageType.Text})
            Assert.Empty(frm.lstStrings.Items)
            ' The title goes back to what it was before the edits, and the reset form still
            ' produces Home.gif.
            Assert.Equal(title, frm.Text)
            Assert.True(File.Exists(Path.Combine(CreateImages(frm, "Home"), "Home.gif")))
        End Using
    End Sub
End Class
