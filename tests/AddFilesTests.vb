Option Strict Off
Option Explicit On

Public Class AddFilesTests
    ' Add takes the selected file, Add All the rest without the duplicate; a TIFF whose
    ' compression the printers do not take is refused with a message, in either byte order.
    <Fact>
    Public Sub AddSelectedAndAllRefusingUnsupportedCompression()
        Dim Folder As String = NewFolder()
        ' The last argument is the TIFF compression code the file names spell out (4 for CCITT
        ' Group 4, 32773 for PackBits, 7 for JPEG), and True or False picks the Intel or Motorola
        ' byte order.
        WriteTiff(Path.Combine(Folder, "a-intel-g4.tif"), True, 4)
        WriteTiff(Path.Combine(Folder, "b-motorola-packbits.tif"), False, 32773)
        WriteTiff(Path.Combine(Folder, "c-intel-jpeg.tif"), True, 7)
        WriteTiff(Path.Combine(Folder, "d-motorola-jpeg.tiff"), False, 7)
        Run(Sub()
                Dim Form As frmSubmit = StartForm("Path", VbPath(Folder))
                ' Item 1 is b-motorola-packbits.tif, since the listing is in name order, and
                ' selecting it and raising OnClick is what enables Add.
                Form.ListView1.Items(1).Selected = True
                Raise(Form.ListView1, "OnClick")
                Assert.True(Form.cmdAddToList.Enabled)
                Form.cmdAddToList.PerformClick()
                Assert.False(Form.cmdAddToList.Enabled)
                Assert.Equal({VbPath(Folder) & "\b-motorola-packbits.tif"}, Form.lvSubmit.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                ' Add All skips b because it is already listed, appends only a, and returns one
                ' message for each JPEG file in listing order.
                Dim Messages = Answering(Sub() Form.cmdAddAll.PerformClick())
                Assert.Equal(2, Messages.Count)
                Assert.Contains("c-intel-jpeg.tif", Messages(0))
                Assert.Contains("d-motorola-jpeg.tiff", Messages(1))
                Assert.Equal({VbPath(Folder) & "\a-intel-g4.tif", VbPath(Folder) & "\b-motorola-packbits.tif"},
                             Form.lvSubmit.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                Assert.True(Form.cmdRemoveAll.Enabled And Form.cmdExportFL.Enabled)
            End Sub)
    End Sub
End Class
