''' <summary>
''' Checks the find buttons. Each of the four image buttons opens a file dialog and puts the chosen
''' path into its own text box, and the folder button puts the chosen folder into txtDestination. In
''' both cases Cancel leaves the box as it was.
''' </summary>
Public Class FindTests
    <Fact>
    Public Sub ImageFindButtonsFillTheirOwnBoxAndCancelKeepsIt()
        Using frm = OpenForm()
            Dim finds = {frm.bttnBaseFind, frm.bttnBaseOnFind, frm.bttnTextImage, frm.bttnTextImageOn}
            Dim boxes = {frm.txtBaseImagePath, frm.txtBaseImageOnPath, frm.txtTextImage, frm.txtTextImageOn}
            ' Each box gets a separate file, so a path written into the wrong box fails the final
            ' comparison.
            Dim chosen = boxes.Select(Function(b) SolidImage(Color.Yellow, 4, 4)).ToArray()
            For i As Integer = 0 To 3
                ChooseFile(AddressOf finds(i).PerformClick, chosen(i), "Open")
                ' The cancelled pass types a different path, chosen(0), which must not reach the
                ' box.
                ChooseFile(AddressOf finds(i).PerformClick, chosen(0), "Cancel")
            Next
            Assert.Equal(chosen, boxes.Select(Function(b) b.Text))
        End Using
    End Sub

    <Fact>
    Public Sub FolderFindPutsTheChosenFolderInTheBoxAndCancelKeepsIt()
        Using frm = OpenForm()
            frm.TabControl1.SelectedTab = frm.tabOutput
            frm.txtDestination.Text = "/tmp/before"
            WithDialog(AddressOf frm.bttnFindFolder.PerformClick, Sub(dlg) Press(dlg, "Cancel"))
            Assert.Equal("/tmp/before", frm.txtDestination.Text)
            WithDialog(AddressOf frm.bttnFindFolder.PerformClick,
                       Sub(dlg)
                           Dim tree = AllControls(dlg).OfType(Of TreeView)().Single()
                           ' Personal is looked for among the children of the tree's first root
                           ' node, and the box must then hold that special folder's path.
                           tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Personal")
                           Press(dlg, "OK")
                       End Sub)
            Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), frm.txtDestination.Text)
        End Using
    End Sub
End Class
