Imports System.Drawing.Imaging

Public Class CreateImagesTests
    <Fact>
    Public Sub WritesOneFileOfEachTypePerLabelInsideTheFolder()
        ' formats and kinds are parallel arrays: typing kinds(i) into cmbImageType must produce
        ' files whose RawFormat matches formats(i), checked on Home alone.
        Dim formats = {ImageFormat.Gif, ImageFormat.Jpeg, ImageFormat.Bmp, ImageFormat.Png}
        Dim kinds = {"gif", "jpeg", "bmp", "png"}
        For i As Integer = 0 To 3
            Dim kind As String = kinds(i)
            Using frm = OpenForm()
                frm.cmbImageType.Text = kind
                frm.txtFilePrefix.Text = "btn_"
                frm.txtFileSuffix.Text = "_x"
                ' The third label shows how unusable characters are renamed: "&", ":" and "?" each
                ' become "_" while the space stays, so with prefix "btn_" and suffix "_x" it is
                ' written as "btn_Q_A_ Help__x" plus the extension.
                Dim folder As String = CreateImages(frm, "Home", "About", "Q&A: Help?")
                ' Names are sorted ordinally, so the check does not depend on the order
                ' Directory.GetFiles returns. Matching exactly three names also shows that nothing
                ' else is written to the folder.
                Assert.Equal({"btn_About_x.", "btn_Home_x.", "btn_Q_A_ Help__x."}.Select(Function(n) n & kind),
                             Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal))
                ' Image.FromFile keeps the file locked until the image is disposed, hence the
                ' Using block.
                Using img = Image.FromFile(Path.Combine(folder, "btn_Home_x." & kind))
                    Assert.Equal(formats(i).Guid, img.RawFormat.Guid)
                End Using
            End Using
        Next
    End Sub

    <Fact>
    Public Sub BaseIsThePlainBackColourAtItsSizeOrTheLoadedImageAtItsOwn()
        ' Without a base image the bitmap takes its size from txtWidth and txtHeight and is filled
        ' with the background swatch. Pixel (1,1) lies inside the default margin, away from the
        ' letters.
        Dim plain = Draw(Sub(f)
                             f.txtWidth.Text = "90"
                             f.txtHeight.Text = "30"
                             f.lblBColor.BackColor = Color.Green
                         End Sub)
        Assert.Equal(New Size(90, 30), plain.Size)
        Assert.Equal(Color.Green.ToArgb(), plain.GetPixel(1, 1).ToArgb())
        ' With a base image, the image's own 70x45 size wins over the typed width of 90, and its
        ' yellow shows at the same pixel.
        Dim loaded = Draw(Sub(f)
                              f.txtWidth.Text = "90"
                              f.txtBaseImagePath.Text = SolidImage(Color.Yellow, 70, 45)
                          End Sub)
        Assert.Equal(New Size(70, 45), loaded.Size)
        Assert.Equal(Color.Yellow.ToArgb(), loaded.GetPixel(1, 1).ToArgb())
    End Sub

    <Fact>
    Public Sub BoxesThatAreNotNumbersFallBackToTheDefaults()
        ' Every numeric box gets text that is not a number, and height is left unset. The picture
        ' must equal one drawn with width 100, height 40, font size 14, margin 5 and top margin 5,
        ' so those are the values each box falls back to.
        Dim typed = Draw(Sub(f)
                             f.txtWidth.Text = "wide"
                             f.txtFontSize.Text = "big"
                             f.txtMargin.Text = "m"
                             f.cmbVAlignment.Text = "Top"
                             f.txtTopMargin.Text = "t"
                         End Sub)
        ' Top alignment is set in both drawings so that the top margin actually affects where the
        ' text sits.
        Dim defaults = Draw(Sub(f)
                                f.txtWidth.Text = "100"
                                f.txtHeight.Text = "40"
                                f.txtFontSize.Text = "14"
                                f.txtMargin.Text = "5"
                                f.cmbVAlignment.Text = "Top"
                                f.txtTopMargin.Text = "5"
                            End Sub)
        Assert.Equal(defaults.Size, typed.Size)
        ' Comparing every pixel, not just the size, shows that the fallback font size and margins
        ' reach the drawing too.
        Assert.Equal(Pixels(defaults), Pixels(typed))
    End Sub

    <Fact>
    Public Sub LettersTakeTheFontColourOrTheTextImage()
        ' The colour tests use loose ranges rather than exact colours, so edge pixels blended with
        ' the background are not counted.
        Dim red As Func(Of Color, Boolean) = Function(c) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60
        Dim blue As Func(Of Color, Boolean) = Function(c) c.B > 200 AndAlso c.R < 60 AndAlso c.G < 60
        Dim coloured = Draw(Sub(f) f.lblColor.BackColor = Color.Red)
        Assert.True(Count(coloured, red) > 20)
        Dim textured = Draw(Sub(f)
                                f.lblColor.BackColor = Color.Red
                                ' A text image replaces the font colour entirely: no red pixel may
                                ' remain, and the letters are filled from the 8x8 blue image
                                ' instead.
                                f.txtTextImage.Text = SolidImage(Color.Blue, 8, 8)
                            End Sub)
        Assert.Equal(0, Count(textured, red))
        Assert.True(Count(textured, blue) > 20)
    End Sub

    <Fact>
    Public Sub FamilySizeBoldAndUnderlineShapeTheLetters()
        ' Top alignment pins the text to the top margin, so changes in font size or underline show
        ' up at the ink's bottom edge.
        Dim regular = Draw(Sub(f) f.cmbVAlignment.Text = "Top")
        ' ink is the box around the dark pixels of plain 16-point DejaVu Sans, the reference for
        ' every comparison below.
        Dim ink = Bounds(regular, AddressOf Dark)
        Assert.NotEqual(Pixels(regular), Pixels(Draw(Sub(f)
                                                         f.cmbVAlignment.Text = "Top"
                                                         f.lstFont.Text = "DejaVu Sans Mono"
                                                     End Sub)))
        ' Raising the font size from the 16 set by UsePng to 24 must make the ink taller.
        Assert.True(Bounds(Draw(Sub(f)
                                    f.cmbVAlignment.Text = "Top"
                                    f.txtFontSize.Text = "24"
                                End Sub), AddressOf Dark).Height > ink.Height)
        Dim bold = Draw(Sub(f)
                            f.cmbVAlignment.Text = "Top"
                            f.chkBold.Checked = True
                        End Sub)
        Dim underlined = Draw(Sub(f)
                                  f.cmbVAlignment.Text = "Top"
                                  f.chkUnderLine.Checked = True
                              End Sub)
        Dim both = Draw(Sub(f)
                            f.cmbVAlignment.Text = "Top"
                            f.chkBold.Checked = True
                            f.chkUnderLine.Checked = True
                        End Sub)
        ' Bold adds dark pixels without moving the bottom edge, while underline draws below the
        ' letters and lowers it. With both set, the image must have more ink than underline alone
        ' and still extend below the plain text.
        Assert.True(Count(bold, AddressOf Dark) > Count(regular, AddressOf Dark))
        Assert.Equal(ink.Bottom, Bounds(bold, AddressOf Dark).Bottom)
        Assert.True(Bounds(underlined, AddressOf Dark).Bottom > ink.Bottom)
        Assert.True(Count(both, AddressOf Dark) > Count(underlined, AddressOf Dark))
        Assert.True(Bounds(both, AddressOf Dark).Bottom > ink.Bottom)
    End Sub

    <Fact>
    Public Sub ShadowIsDrawnInItsColourAtItsOffset()
        Dim red As Func(Of Color, Boolean) = Function(c) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60
        ' A shadow colour alone draws nothing; chkShadow must also be on.
        Assert.Equal(0, Count(Draw(Sub(f) f.lblShadow.BackColor = Color.Red), red))
        Dim shadowed = Draw(Sub(f)
                                f.chkShadow.Checked = True
                                f.lblShadow.BackColor = Color.Red
                                f.txtShadowOffset.Text = "3"
                            End Sub)
        ' The shadow's box should sit about 3 pixels right of and below the text's box, and the 2
        ' to 4 range allows for rounding.
        Dim text = Bounds(shadowed, AddressOf Dark)
        Dim shadow = Bounds(shadowed, red)
        Assert.InRange(shadow.Right - text.Right, 2, 4)
        Assert.InRange(shadow.Bottom - text.Bottom, 2, 4)
    End Sub

    <Fact>
    Public Sub AlignmentPlacesTheTextByTheMargins()
        ' at draws "Home" in a 120x50 image using one margin for both the side and the top, and
        ' returns the ink box. Each Integer margin is turned into text by the assignment.
        Dim at = Function(align As String, valign As String, margin As Integer) Bounds(Draw(Sub(f)
                                                                                              f.cmbAlignment.Text = align
                                                                                              f.cmbVAlignment.Text = valign
                                                                                              f.txtWidth.Text = "120"
                                                                                              f.txtHeight.Text = "50"
                                                                                              f.txtMargin.Text = margin
                                                                                              f.txtTopMargin.Text = margin
                                                                                          End Sub), AddressOf Dark)
        Dim leftTop = at("Left", "Top", 10)
        ' For Left and Top alignment the ink starts at the margin plus the blank space inside the
        ' glyphs: up to 4 pixels across and 8 down.
        Assert.InRange(leftTop.Left - 10, 0, 4)
        Assert.InRange(leftTop.Top - 10, 0, 8)
        ' Raising the margin from 10 to 20 must move the ink by exactly 10 pixels in each
        ' direction.
        Assert.Equal(leftTop.Location + New Size(10, 10), at("Left", "Top", 20).Location)
        Dim right = at("Right", "Center", 10)
        ' For Right alignment the ink ends within 4 pixels of 120 minus the margin, and a larger
        ' margin pushes it further left by the same amount.
        Assert.InRange(120 - right.Right - 10, 0, 4)
        Assert.Equal(right.Left - 10, at("Right", "Center", 20).Left)
        Dim centre = at("Center", "Center", 10)
        ' For Center alignment the margins are ignored: the ink's middle sits near (60, 25), the
        ' middle of the 120x50 image, and the box is identical at margin 20.
        Assert.InRange(centre.Left + centre.Width / 2, 58, 62)
        Assert.InRange(centre.Top + centre.Height / 2, 23, 27)
        Assert.Equal(centre, at("Center", "Center", 20))
    End Sub

    <Fact>
    Public Sub AutosizeFitsLeftAndRightToTheTextAndMarginsButCenterKeepsTheWidth()
        Dim draws = Function(align As String, margin As Integer) Draw(Sub(f)
                                                                          f.chkAutoSize.Checked = True
                                                                          f.cmbAlignment.Text = align
                                                                          f.txtWidth.Text = "200"
                                                                          f.txtMargin.Text = margin
                                                                      End Sub)
        Dim left = draws("Left", 10)
        ' With Left autosize the width is the ink width plus the margin on each side (20 in
        ' total), with up to 6 pixels of slack. Margin 20 adds 20 pixels, and Right gives the same
        ' width as Left, while Center keeps the typed 200.
        Assert.InRange(left.Width - 20 - Bounds(left, AddressOf Dark).Width, 0, 6)
        Assert.Equal(left.Width + 20, draws("Left", 20).Width)
        Assert.Equal(left.Width, draws("Right", 10).Width)
        Assert.Equal(200, draws("Center", 10).Width)
    End Sub

    <Fact>
    Public Sub TransparencyClearsTheColourOfPixelOneOne()
        Dim bmp = Draw(Sub(f)
                           f.chkTransparency.Checked = True
                           f.lblBColor.BackColor = Color.Yellow
                       End Sub)
        ' The yellow background becomes fully transparent at both corners, while more than 20 dark
        ' pixels of the letters stay opaque.
        Assert.Equal(0, bmp.GetPixel(0, 0).A)
        Assert.Equal(0, bmp.GetPixel(bmp.Width - 1, bmp.Height - 1).A)
        Assert.True(Count(bmp, AddressOf Dark) > 20)
    End Sub
End Class
