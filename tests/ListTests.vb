Option Strict Off
Option Explicit On

Public Class ListTests
    ' A click on a folder opens it, the pane listing its files with size and compression, and Up
    ' goes back.
    <Fact>
    Public Sub OpenASubfolderAndGoBackUp()
        Dim Folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(Folder, "sub"))
        ' Compression 4 is what the listing later shows as CCITT Group 4.
        WriteTiff(Path.Combine(Folder, "sub", "page.tif"), False, 4)
        Run(Sub()
                Dim Form As frmSubmit = StartForm("Path", VbPath(Folder))
                ' Only the folder is listed at the top, with its TIFF sitting inside it.
                Assert.Equal({"sub"}, Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                Form.ListView1.Items(0).Focused = True
                ' The item is focused rather than selected before the raised click opens it.
                Raise(Form.ListView1, "OnClick")
                Assert.Equal(VbPath(Folder) & "\sub", Form.lbldirectory.Text)
                Dim Item As ListViewItem = Form.ListView1.Items(0)
                ' The first three columns are the name, the size shown as 1 KB for this small
                ' file, and the compression name.
                Assert.Equal({"page.tif", "1 KB", "CCITT Group 4"}, Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text).ToArray())
                Form.cmdUpDir.PerformClick()
                Assert.Equal(VbPath(Folder), Form.lbldirectory.Text)
                ' Back up a level, the listing again holds only the folder entry.
                Assert.Equal(1, Form.ListView1.Items.Count)
            End Sub)
    End Sub

    ' Remove takes the selected file, Remove All the rest, and the buttons follow the list.
    <Fact>
    Public Sub RemoveSelectedAndAll()
        Dim Folder As String = NewFolder()
        ' Compression 1 is accepted, so Add All lists both files.
        WriteTiff(Path.Combine(Folder, "1.tif"), True, 1)
        WriteTiff(Path.Combine(Folder, "2.tif"), True, 1)
        Run(Sub()
                Dim Form As frmSubmit = StartForm("Path", VbPath(Folder))
                Form.cmdAddAll.PerformClick()
                Form.lvSubmit.Items(0).Selected = True
                ' Selecting an entry and raising OnClick is what enables Remove.
                Raise(Form.lvSubmit, "OnClick")
                Assert.True(Form.cmdRemoveFromList.Enabled)
                Form.cmdRemoveFromList.PerformClick()
                Assert.Equal({VbPath(Folder) & "\2.tif"}, Form.lvSubmit.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                ' After a removal no entry is selected, so Remove is disabled again.
                Assert.False(Form.cmdRemoveFromList.Enabled)
                Form.cmdRemoveAll.PerformClick()
                Assert.Equal(0, Form.lvSubmit.Items.Count)
                ' Or fails the test if either button is still enabled with the list empty.
                Assert.False(Form.cmdRemoveAll.Enabled Or Form.cmdExportFL.Enabled)
            End Sub)
    End Sub

    ' Export writes one path a line; Import replaces the list with the file's; Cancel changes
    ' nothing.
    <Fact>
    Public Sub ExportAndImportTheList()
        Dim Folder As String = NewFolder()
        WriteTiff(Path.Combine(Folder, "1.tif"), True, 1)
        ' A PDF is listed too, so Add All takes files other than TIFFs.
        File.WriteAllText(Path.Combine(Folder, "2.pdf"), "%PDF-1.4")
        Dim Exported As String = Path.Combine(Folder, "list.exp")
        Run(Sub()
                Dim Form As frmSubmit = StartForm("Path", VbPath(Folder))
                Form.cmdAddAll.PerformClick()
                ' ChooseFile answers the save dialog with the export path.
                Answering(Sub() Form.cmdExportFL.PerformClick(), ChooseFile(Exported))
                Assert.Equal({VbPath(Folder) & "\1.tif", VbPath(Folder) & "\2.pdf"}, File.ReadAllLines(Exported))
                Form.cmdRemoveAll.PerformClick()
                ' Closing the open dialog cancels the import, and the empty list stays empty.
                Answering(Sub() Form.cmdImportFL.PerformClick(), Sub(d) d.Close())
                Assert.Equal(0, Form.lvSubmit.Items.Count)
                ' The file holds one path per line; one of them names a TIFF that does not exist
                ' and contains a comma, which stays part of the path.
                File.WriteAllLines(Exported, {VbPath(Folder) & "\2.pdf", VbPath(Folder) & "\a,b.tif"})
                Answering(Sub() Form.cmdImportFL.PerformClick(), ChooseFile(Exported))
                Assert.Equal({VbPath(Folder) & "\2.pdf", VbPath(Folder) & "\a,b.tif"}, Form.lvSubmit.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                Assert.Equal(2, Form.lvSubmit.Items(0).ImageIndex)
                Assert.True(Form.cmdRemoveAll.Enabled)
            End Sub)
    End Sub

    ' A left click on an option's picture steps the option; the picture follows its box.
    <Fact>
    Public Sub APictureClickStepsItsOption()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                Form.SSTab1.SelectedIndex = 1
                Raise(Form.picDuplex, "OnMouseDown")
                ' A press and release on the duplex picture moves its combo to index 1.
                Raise(Form.picDuplex, "OnMouseUp")
                Assert.Equal(1, Form.cbxDuplex.SelectedIndex)
                Raise(Form.picPunch, "OnMouseDown")
                ' The punch picture needs only the press to check its box.
                Assert.True(Form.chkPunching.Checked)
                Form.cbxOrientation.SelectedIndex = 2
                Raise(Form.picOrientation, "OnMouseDown")
                ' From index 2 the orientation click lands on 0, and the picture still has an
                ' image.
                Assert.Equal(0, Form.cbxOrientation.SelectedIndex)
                Assert.NotNull(Form.picOrientation.Image)
                Form.chkPunching.CheckState = CheckState.Unchecked
            End Sub)
    End Sub
End Class
