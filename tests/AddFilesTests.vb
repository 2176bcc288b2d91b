Option Strict Off
Option Explicit On

Public Class AddFilesTests
    ' cmdAddAll keeps the TIFFs whose compression the printers take, in either byte order, and
    ' refuses the others with a message.
    <Fact>
    Public Sub AddAllRefusesUnsupportedCompression()
        Dim Folder As String = NewFolder()
        WriteTiff(Path.Combine(Folder, "a-intel-g4.tif"), True, 4)
        WriteTiff(Path.Combine(Folder, "b-motorola-packbits.tif"), False, 32773)
        WriteTiff(Path.Combine(Folder, "c-intel-jpeg.tif"), True, 7)
        WriteTiff(Path.Combine(Folder, "d-motorola-jpeg.tiff"), False, 7)
        Run(Sub()
                Dim Form As frmSubmit = StartForm("Path", VbPath(Folder))
                SelectPrinter(Form, "NS900")
                Dim Messages = Answering(Sub() Form.cmdAddAll.PerformClick())
                Assert.Equal(2, Messages.Count)
                Assert.Contains("c-intel-jpeg.tif", Messages(0))
                Assert.Contains("d-motorola-jpeg.tiff", Messages(1))
                Assert.Equal({VbPath(Folder) & "\a-intel-g4.tif", VbPath(Folder) & "\b-motorola-packbits.tif"},
                             Form.lvSubmit.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                Form.Close()
            End Sub)
    End Sub
End Class
