''' <summary>
''' Checks every one of the six colour swatches in turn. Clicking a swatch opens the colour dialog,
''' where OK copies the dialog's colour onto the swatch's BackColor and Cancel leaves the swatch
''' unchanged even though the dialog's colour was set to orange.
''' </summary>
Public Class ColourTests
    <Fact>
    Public Sub SwatchTakesTheChosenColourAndCancelKeepsIt()
        Using frm = OpenForm()
            Dim swatches = FormDriver.Swatches(frm)
            For i As Integer = 0 To 5
                ' Each swatch gets its own red value, 10 to 15, so a colour that lands on the
                ' wrong swatch fails the final comparison.
                Dim chosen As Color = Color.FromArgb(10 + i, 20, 30)
                Dim swatch As Label = swatches(i)
                WithDialog(Sub() ClickLabel(swatch), Sub(dlg)
                                                          frm.ColorDialog1.Color = chosen
                                                          dlg.DialogResult = DialogResult.OK
                                                      End Sub)
                WithDialog(Sub() ClickLabel(swatch), Sub(dlg)
                                                          frm.ColorDialog1.Color = Color.Orange
                                                          dlg.DialogResult = DialogResult.Cancel
                                                      End Sub)
            Next
            Assert.Equal(Enumerable.Range(0, 6).Select(Function(i) Color.FromArgb(10 + i, 20, 30).ToArgb()), swatches.Select(Function(s) s.BackColor.ToArgb()))
        End Using
    End Sub
End Class
