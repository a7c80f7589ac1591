' Expands a path or URL that contains bracketed ranges such as [000-999] or [a-z] into every
' concrete path those ranges describe. FuskerPath first has ParsePath replace each bracket with a
' numbered marker "$n£" and build one PathPart per bracket, in left-to-right order. It then hands
' the marked path and the part list to a root FuskerNode, which builds the whole tree of
' substitutions. Each tree level matches one bracket, so the leaves hold the finished paths. The
' media type is read once from the marked path and copied to every node.
Imports System.IO


Public Class Fusker

    ''' <summary>
    '''  Fusks Path 
    ''' </summary>
    ''' <param name="TargetPath"></param>
    ''' <remarks>
    ''' Fusker Path Formatting
    '''  Examples:
    '''          For AlphaNumeric
    '''  http://www.domain.com/fuskpath[A-Z][A-Z][A-Z].html
    '''  http://www.domain.com/fuskpath/[a-z][a-z][a-z]/
    '''         For Numeric
    '''  http://www.domain.com/fuskpath/[000-999].html
    '''  http://www.domain.com/fuskpath/[00-99]/[1-8].html
    ''' </remarks>
    Public Shared Function FuskerPath(ByVal TargetPath As String) As FuskerResult
        Dim parseResults As ParseResult = ParsePath(TargetPath)
        Dim FuskerPathSet As List(Of PathPart) = parseResults.pathSet

        ' Create Node tree
        Dim rootNode As New FuskerNode(-1, parseResults.MediaType)
        ' The root sits at level -1 so that its children take level 0, which matches the first
        ' PathPart and the marker "$0£". A path with no brackets leaves the root without children,
        ' so the root becomes the only target and keeps the path unchanged.
        rootNode.InnerPath = parseResults.path
        rootNode.LoadChildren(FuskerPathSet, parseResults.MediaType)

        ' Create results
        Dim results As New FuskerResult
        With results
            ' This counts brackets, not nodes. The number of leaves is the product of the range
            ' sizes: [00-99]/[1-8] gives 100 × 8 = 800, all built at once.
            .TreeDepth = parseResults.pathSet.Count
            .RootNode = rootNode
            .MediaType = parseResults.MediaType
        End With
        ' Return

        Return results

    End Function

    ''' <summary>
    ''' Carries ParsePath's output: the parts in bracket order (a part's index equals its marker
    ''' number), the path with markers in place of brackets, and the media type of that path.
    ''' </summary>
    Private Structure ParseResult
        Public pathSet As List(Of PathPart)
        Public path As String
        Public MediaType As MediaFormat.EFormatType
    End Structure

    ''' <summary>
    ''' Parses path into 
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Function ParsePath(ByVal path As String) As ParseResult

        ' Create new fusker part set
        Dim FuskerPathSet As New List(Of PathPart)

        ' Set searchStart and CurrentLevel
        Dim searchStart As Integer = 0
        ' CurrentLevel is both the marker number written into the path and the index the part gets
        ' in FuskerPathSet. LoadChildren relies on this when it looks up part NodeLevel + 1 for
        ' the marker "$NodeLevel+1£".
        Dim CurrentLevel As Integer = 0

        ' ########################################
        ' #  Find all [ and ]'s 
        '  ########################################

        Do
            ' Both searches start at searchStart, so the "]" found is the first one after the
            ' previous marker.
            Dim start As Integer = path.IndexOf("[", searchStart)
            ' When no closing bracket remains, End is -1, so the start > End check below throws
            ' ArgumentException, the same as for a "]" that comes ahead of the next "[".
            Dim [End] As Integer = path.IndexOf("]", searchStart)
            Dim FuskerValue As String
            Dim NewFuskerPart As PathPart

            ' No more parts
            If start <= -1 Then Exit Do

            ' Misformated ] before [
            If start > [End] Then
                Throw New ArgumentException("Wrong placed ""]"" found")
            End If

            ' Pick out the Fusk line [abc-xyz] or [12-45]
            FuskerValue = path.Substring(start, [End] - start + 1)

            ' Create compare number or case
            If IsNumeric(FuskerValue.Substring(1, 1)) Then
                ' Numeric
                Dim newNumerical As New NumericPathPart
                ' Only the first character after "[" decides the kind: "[000-999]" becomes a
                ' numeric part, while "[a-z]" or "[A-Z]" becomes an alphanumeric part.
                newNumerical.Create(FuskerValue, CurrentLevel)
                NewFuskerPart = newNumerical
            Else
                ' Letters
                Dim newLetterPart As New AlphaNumericPathPart
                newLetterPart.Create(FuskerValue, CurrentLevel)
                NewFuskerPart = newLetterPart
            End If

            ' Replace the value with [PathNumber£marking] 
            Dim newFuskValue As String = "$" & CurrentLevel & "£"
            ' The marker is closed by "£" so that, when LoadChildren replaces markers, "$1£" is
            ' never found inside "$10£".
            path = path.Remove(start, FuskerValue.Length)
            path = path.Insert(start, newFuskValue)

            ' Set new search start
            Dim diff As Integer = (FuskerValue.Length - newFuskValue.Length)
            ' Moves the search to just past the inserted marker, allowing for the shorter text.
            ' For "a[00-99]b", start is 1 and End is 7, and diff is 7 - 3 = 4, so searchStart
            ' becomes 4, the index right after "$0£".
            searchStart = [End] + 1 - diff

            ' Add to List
            FuskerPathSet.Add(NewFuskerPart)

            ' Increase Level
            CurrentLevel += 1
        Loop

        ' Create result
        Dim results As New ParseResult
        With results
            .path = path
            .pathSet = FuskerPathSet
            ' The extension is read from the marked path, so a path that ends in a bracket, such
            ' as ".../[1-8]/", is compared with its marker text in place and comes back
            ' NotIdentifable.
            .MediaType = MediaFormat.getFormat(path)
        End With
        Return results
    End Function

    ''' <summary>
    ''' Base for one bracket range. Create parses the bracket text, and BeginNumber and EndNumber
    ''' give the inclusive integer range that LoadChildren loops over. GetValue turns one integer
    ''' from that range into the text placed into the path.
    ''' </summary>
    Public MustInherit Class PathPart
        Public MustOverride Sub Create(ByVal FuskerValue As String, ByVal pathNumber As Integer)

        Public MustOverride Function GetValue(ByVal index As Integer) As String

        Public MustOverride Property BeginNumber() As Integer

        Public MustOverride Property EndNumber() As Integer

    End Class

#Region "Inner Classes"

    ''' <summary>
    '''  Used when fusking numbers
    ''' </summary>
    ''' <remarks></remarks>
    Public Class NumericPathPart
        Inherits Fusker.PathPart


        Public pBeginNumber As Integer
        Public PathNumber As Integer
        Public pEndNumber As Integer
        Public MinNumberLength As Integer


        Public Overrides Sub Create(ByVal FuskerValue As String, ByVal pathNumber As Integer)
            ParseFuskerValue(FuskerValue)
            Me.PathNumber = pathNumber
        End Sub

        Public Overrides Function GetValue(ByVal value As Integer) As String
            ' PadLeft never shortens a value: with "[1-10]", MinNumberLength is 1, so 10 stays
            ' "10".
            Return value.ToString.PadLeft(Me.MinNumberLength, "0"c)
        End Function

        ''' <summary>
        ''' Parses fuskerValue 
        ''' </summary>
        ''' <param name="FuskerValue"></param>
        ''' <remarks></remarks>
        Private Sub ParseFuskerValue(ByVal FuskerValue As String)

            ' Convert fusker value to numerical values
            FuskerValue = FuskerValue.Replace("[", "")
            FuskerValue = FuskerValue.Replace("]", "")
            Dim RangeBegin As String = FuskerValue.Split("-"c)(0)
            ' A value without "-" has no element 1, so this index throws. CInt then throws on text
            ' that is not a number.
            Dim RangeEnd As String = FuskerValue.Split("-"c)(1)
            Me.BeginNumber = CInt(RangeBegin)
            Me.EndNumber = CInt(RangeEnd)

            ' The start's length, not the end's, fixes the padding. "[00-99]" pads to two digits,
            ' so 5 gives "05".
            Me.MinNumberLength = RangeBegin.Length

        End Sub

        Public Overrides Property BeginNumber() As Integer
            Get
                Return Me.pBeginNumber
            End Get
            Set(ByVal value As Integer)
                Me.pBeginNumber = value
            End Set
        End Property

        Public Overrides Property EndNumber() As Integer
            Get
                Return Me.pEndNumber
            End Get
            Set(ByVal value As Integer)
                Me.pEndNumber = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Handles letter ranges by using character codes as the integer bounds of the range.
    ''' </summary>
    Public Class AlphaNumericPathPart
        Inherits PathPart

        Public pBeginNumber As Integer
        Public PathNumber As Integer
        Public pEndNumber As Integer

        Public Overrides Sub Create(ByVal FuskerValue As String, ByVal pathNumber As Integer)
            ParseFuskerValue(FuskerValue)
            Me.PathNumber = pathNumber
        End Sub

        Public Overrides Function GetValue(ByVal value As Integer) As String
            ' Turns a code back into its character: 97 gives "a".
            Return Convert.ToChar(value).ToString
        End Function

        ''' <summary>
        ''' Parses fuskerValue 
        ''' </summary>
        ''' <param name="FuskerValue"></param>
        ''' <remarks></remarks>
        Private Sub ParseFuskerValue(ByVal FuskerValue As String)
            ' Convert fusker value to numerical values
            FuskerValue = FuskerValue.Replace("[", "")
            FuskerValue = FuskerValue.Replace("]", "")
            Dim RangeBegin As String = FuskerValue.Split("-"c)(0)
            Dim RangeEnd As String = FuskerValue.Split("-"c)(1)
            ' CChar keeps only the first character of each side, and that character's code becomes
            ' the bound. "[a-z]" gives 97 to 122, and "[A-Z]" gives 65 to 90.
            Me.BeginNumber = Convert.ToInt32(CChar(RangeBegin))
            Me.EndNumber = Convert.ToInt32(CChar(RangeEnd))
        End Sub

        Public Overrides Property BeginNumber() As Integer
            Get
                Return Me.pBeginNumber
            End Get
            Set(ByVal value As Integer)
                Me.pBeginNumber = value
            End Set
        End Property

        Public Overrides Property EndNumber() As Integer
            Get
                Return Me.pEndNumber
            End Get
            Set(ByVal value As Integer)
                Me.pEndNumber = value
            End Set
        End Property
    End Class

#End Region


    ''' <summary>
    ''' RootNode's leaves carry the expanded paths, which are read with GetTargetNodes or
    ''' GetTargetNodesResults. TreeDepth is the number of brackets.
    ''' </summary>
    Public Structure FuskerResult
        Public RootNode As FuskerNode
        Public TreeDepth As Integer
        Public MediaType As MediaFormat.EFormatType
    End Structure
End Class
