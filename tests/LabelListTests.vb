''' <summary>
''' Checks that Add puts the typed text into lstStrings in sorted order, clears the box every time
''' and skips empty text, and that Remove deletes only the selected entry.
''' </summary>
Public Class LabelListTests
    <Fact>
    Public Sub AddSortsTheTypedTextInAndRemoveTakesTheSelectedOne()
        Using frm = OpenForm()
            frm.TabControl1.SelectedTab = frm.tabText
            For Each typed In {"Home", "", "About"}
                frm.txtAdd.Text = typed
                frm.bttnAdd.PerformClick()
                Assert.Equal("", frm.txtAdd.Text)
            Next
            Assert.Equal({"About", "Home"}, frm.lstStrings.Items.Cast(Of String)())
            ' With nothing selected, Remove must leave both entries in place.
            frm.lstStrings.SelectedIndex = -1
            frm.cmdRemoveItem.PerformClick()
            Assert.Equal(2, frm.lstStrings.Items.Count)
            frm.lstStrings.SelectedIndex = 0
            frm.cmdRemoveItem.PerformClick()
            Assert.Equal({"Home"}, frm.lstStrings.Items.Cast(Of String)())
        End Using
    End Sub
End Class
