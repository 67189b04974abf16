''' <summary>
''' Checks that a newly opened form lists every installed font family in lstFont, in any order, and
''' starts with Left, Center and gif selected.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoadListsTheInstalledFamiliesAndSelectsTheDefaults()
        Using frm = OpenForm()
            Dim families = FontFamily.Families.Select(Function(f) f.Name).OrderBy(Function(n) n, StringComparer.Ordinal)
            Assert.NotEmpty(families)
            Assert.Equal(families, frm.lstFont.Items.Cast(Of String)().OrderBy(Function(n) n, StringComparer.Ordinal))
            Assert.Equal({"Left", "Center", "gif"}, {frm.cmbAlignment.Text, frm.cmbVAlignment.Text, frm.cmbImageType.Text})
        End Using
    End Sub
End Class
