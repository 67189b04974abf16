''' <summary>
''' Checks the second, "on" image set. Its own controls produce a file whose name adds "_on" after
''' the suffix, drawn exactly as the normal controls would draw it with the same values. An on image
''' is made when an on base image is given, but not when only the on width is set.
''' </summary>
Public Class OnSetTests
    ''' <summary>
    ''' OnLook applies one look to whichever group of controls it is handed, so the same call styles
    ''' either the normal set or the on set.
    ''' </summary>
    Private Sub OnLook(ByVal f As Label_Generator.frmMain, ByVal bold As CheckBox, ByVal underline As CheckBox, ByVal shadow As CheckBox,
                       ByVal colour As Label, ByVal back As Label, ByVal shadowColour As Label, ByVal offset As TextBox, ByVal width As TextBox, ByVal height As TextBox)
        bold.Checked = True
        underline.Checked = True
        shadow.Checked = True
        colour.BackColor = Color.Red
        back.BackColor = Color.Yellow
        shadowColour.BackColor = Color.Blue
        offset.Text = "2"
        width.Text = "77"
        height.Text = "33"
    End Sub

    <Fact>
    Public Sub OnSetTakesTheOnSettingsAndTheOnSuffix()
        Using frm = OpenForm()
            UsePng(frm)
            frm.txtFileSuffix.Text = "btn"
            OnLook(frm, frm.chkBoldOn, frm.chkUnderLineOn, frm.chkShadowOn, frm.lblColorOn, frm.lblBColorOn, frm.lblShadowOn, frm.txtShadowOffsetOn, frm.txtWidthOn, frm.txtHeightOn)
            Dim folder As String = CreateImages(frm, "Home")
            Dim normal As New Bitmap(Path.Combine(folder, "Homebtn.png"))
            ' The on file's name is the label, then the suffix, then "_on": Home + btn + _on.
            Dim made As New Bitmap(Path.Combine(folder, "Homebtn_on.png"))
            Dim expected = Draw(Sub(f) OnLook(f, f.chkBold, f.chkUnderLine, f.chkShadow, f.lblColor, f.lblBColor, f.lblShadow, f.txtShadowOffset, f.txtWidth, f.txtHeight))
            ' The normal image keeps 100x40 while the on set uses 77x33, so settings do not leak
            ' between the sets.
            Assert.Equal(New Size(100, 40), normal.Size)
            Assert.Equal(expected.Size, made.Size)
            Assert.Equal(Pixels(expected), Pixels(made))
        End Using
    End Sub

    <Fact>
    Public Sub OnSetIsMadeForAnOnBackgroundOrHeightButNotForAnOnWidthAlone()
        Using frm = OpenForm()
            frm.txtWidthOn.Text = "77"
            Assert.Equal({"Home.gif"}, Directory.GetFiles(CreateImages(frm, "Home")).Select(AddressOf Path.GetFileName))
            frm.txtBaseImageOnPath.Text = SolidImage(Color.Yellow, 60, 20)
            ' The second CreateImages adds no labels; Home is still listed from the first call,
            ' and Home_on.gif now appears at the base image's 60x20.
            Using made = Image.FromFile(Path.Combine(CreateImages(frm), "Home_on.gif"))
                Assert.Equal(New Size(60, 20), made.Size)
            End Using
        End Using
    End Sub
End Class
