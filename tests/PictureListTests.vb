Imports selbeVia.Application

Public Class PictureListTests
    Inherits TestSupport

    <Fact>
    Public Sub ViewListsTheDownloadedLeavesAndTheKeysStepThroughThem()
        ' No 09 is served, so that leaf gets a 404 and is missing from the list; the widths 41 to
        ' 44 tell the shown pictures apart.
        Files("/p/08.jpg") = Picture(41, 30)
        Files("/p/10.jpg") = Picture(42, 30)
        Files("/p/11.jpg") = Picture(43, 30)
        Files("/p/12.jpg") = Picture(44, 30)
        Dim session As PSession = Fusk(BaseUrl & "p/[08-12].jpg")
        Leech(session, session.btnDownload)
        session.btnViewtreenodes.PerformClick()
        Dim items As List(Of PictureListItem) = session.PictureListControl1.Items
        Assert.Equal(New String() {"08", "10", "11", "12"}, items.Select(Function(i) i.Node.ReplacedValue).ToArray())

        Dim shown As Func(Of Integer) = Function() session.PictureViewer1.Image.Width
        ' A click on the second tile.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(items(1), New Object() {EventArgs.Empty})
        Assert.Equal(42, shown())
        ' PageDown steps from 10 to 11 (43), End jumps to 12 (44) and Home goes back to 08 (41).
        Form.MainForm_KeyDown(Form, New KeyEventArgs(Keys.PageDown))
        Assert.Equal(43, shown())
        Form.MainForm_KeyDown(Form, New KeyEventArgs(Keys.End))
        Assert.Equal(44, shown())
        Form.MainForm_KeyDown(Form, New KeyEventArgs(Keys.Home))
        Assert.Equal(41, shown())
        ' PageUp on the first picture stays there and does not wrap around to the last one.
        Form.MainForm_KeyDown(Form, New KeyEventArgs(Keys.PageUp))
        Assert.Equal(41, shown())
    End Sub
End Class
