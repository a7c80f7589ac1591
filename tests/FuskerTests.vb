Imports selbeVia.Fuskering

Public Class FuskerTests

    ''' <summary>
    ''' Builds the pattern's tree and collects the leaf URLs in the order GetTargetNodesResults
    ''' yields them.
    ''' </summary>
    Private Shared Function Expand(ByVal pattern As String) As List(Of String)
        Dim results As New List(Of String)
        Fusker.FuskerPath(pattern).RootNode.GetTargetNodesResults(results)
        Return results
    End Function

    <Fact>
    Public Sub ExpandsEveryBracketInOrderFirstBracketSlowest()
        ' 3 × 3 = 9 URLs, with the first bracket turning slowest, like an odometer. A letter range
        ' expands the same way.
        Assert.Equal(New String() {
            "http://h/1/08.jpg", "http://h/1/09.jpg", "http://h/1/10.jpg",
            "http://h/2/08.jpg", "http://h/2/09.jpg", "http://h/2/10.jpg",
            "http://h/3/08.jpg", "http://h/3/09.jpg", "http://h/3/10.jpg"}, Expand("http://h/[1-3]/[08-10].jpg"))
        Assert.Equal(New String() {"http://h/x.jpg", "http://h/y.jpg", "http://h/z.jpg"}, Expand("http://h/[x-z].jpg"))
    End Sub

    <Fact>
    Public Sub PadsToTheWidthOfTheRangeStart()
        ' The range start "000" is three wide, so the eighth result, index 7, is "007". The start
        ' "9" is one wide, so 10 is not padded and is not cut.
        Assert.Equal("http://h/007.jpg", Expand("http://h/[000-999].jpg")(7))
        Assert.Equal(New String() {"http://h/9.jpg", "http://h/10.jpg"}, Expand("http://h/[9-10].jpg"))
    End Sub

    <Fact>
    Public Sub ClosingBracketBeforeOpeningOneIsRefused()
        Assert.Throws(Of ArgumentException)(Sub() Fusker.FuskerPath("http://h/]x[1-2].jpg"))
    End Sub

    <Fact>
    Public Sub MediaTypeFollowsTheExtension()
        ' The extension is matched regardless of case, and an extension outside the known lists
        ' gives NotIdentifable.
        Assert.Equal(MediaFormat.EFormatType.Image, Fusker.FuskerPath("http://h/[1-2].JPG").MediaType)
        Assert.Equal(MediaFormat.EFormatType.Image, Fusker.FuskerPath("http://h/[1-2].jpg").RootNode.Children(0).MediaFormat)
        Assert.Equal(MediaFormat.EFormatType.Video, Fusker.FuskerPath("http://h/[1-2].wmv").MediaType)
        Assert.Equal(MediaFormat.EFormatType.NotIdentifable, Fusker.FuskerPath("http://h/[1-2].html").MediaType)
        Assert.Equal(selbeVia.Application.MediaFormat.EFormatType.Video, selbeVia.Application.MediaFormat.getFormat("clip.AVI"))
    End Sub
End Class
