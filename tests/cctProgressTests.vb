' Each test hosts a cctProgress on a Form as a calling program does, and reads what it shows.
Public Class cctProgressTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and calls Dispose after it, so each
    ''' test gets its own Form, and every control it adds is disposed with that Form.
    ''' </summary>
    Private ReadOnly host As New Form()

    Private Function NewProgress() As cctProgress
        Dim progress As New cctProgress()
        host.Controls.Add(progress)
        ' Showing the host lets Visible on the child labels read true. A child of a hidden Form
        ' always reports Visible as false, so the assertions on lblError need this.
        host.Show()
        Return progress
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Dispose()
    End Sub

    Private Shared Function Bar(progress As cctProgress) As ProgressBar
        ' Finds the child by its control name. If no child has that name, the indexer returns
        ' Nothing and so does this function.
        Return CType(progress.Controls("ProgressBar1"), ProgressBar)
    End Function

    <Fact>
    Public Sub PercentProgressShowsValueAndLimits()
        Dim progress = NewProgress()
        ' With the default unit "%", the value label shows only the number and unit ("42 %"). The
        ' bar takes the limits 0 and 100 directly.
        progress.MaxValue = 100
        progress.ActValue = 42
        Assert.Equal("42 %", progress.Controls("lblProgress").Text)
        Assert.Equal("100 %", progress.Controls("lblMaximum").Text)
        Assert.Equal("0 %", progress.Controls("lblMinimum").Text)
        Assert.Equal({0, 42, 100}, {Bar(progress).Minimum, Bar(progress).Value, Bar(progress).Maximum})
    End Sub

    <Fact>
    Public Sub UnitProgressShowsValueOverFormattedMaximum()
        Dim progress = NewProgress()
        progress.FormatString = "#,##0"
        progress.strUnit = "kg"
        ' With a unit other than "%", the value label shows the actual value over the formatted
        ' maximum. So 50 and 1234 with "#,##0" give "50 / 1,234 kg".
        progress.MaxValue = 1234
        progress.ActValue = 50
        Assert.Equal("50 / 1,234 kg", progress.Controls("lblProgress").Text)
        Assert.Equal("1,234 kg", progress.Controls("lblMaximum").Text)
        Assert.Equal({50, 1234}, {Bar(progress).Value, Bar(progress).Maximum})
    End Sub

    <Fact>
    Public Sub MinValueSetBeforeMaxValueIsShown()
        Dim progress = NewProgress()
        ' A MinValue set first is applied when MaxValue is set, and it reaches both lblMinimum and
        ' the bar.
        progress.MinValue = 10
        progress.MaxValue = 200
        Assert.Equal("10 %", progress.Controls("lblMinimum").Text)
        Assert.Equal(10, Bar(progress).Minimum)
    End Sub

    <Fact>
    Public Sub MinValueWaitsForTheNextMaxValueOrUnit()
        Dim progress = NewProgress()
        progress.MaxValue = 200
        ' A MinValue set after MaxValue is held. The bar keeps its minimum of 0 until the next
        ' MaxValue or strUnit setter runs.
        progress.MinValue = 10
        Assert.Equal(0, Bar(progress).Minimum)
        progress.strUnit = "kg"
        Assert.Equal("10 kg", progress.Controls("lblMinimum").Text)
        Assert.Equal(10, Bar(progress).Minimum)
    End Sub

    <Fact>
    Public Sub MaximumOfZeroShowsTheCannotJudgeStateUntilAMaximumAboveZero()
        Dim progress = NewProgress()
        Dim errorLabel = progress.Controls("lblError")
        ' A maximum of 0 puts lblError over the whole client area. Setting ActValue in this state
        ' rewrites its text with the value and unit, and a maximum above zero hides it again.
        progress.MaxValue = 0
        Assert.True(errorLabel.Visible)
        Assert.Equal(progress.ClientRectangle, errorLabel.Bounds)
        Assert.Equal("判定不能", errorLabel.Text)
        progress.ActValue = 5
        Assert.Equal("進捗判定不能　( 設定値： 5 % )", errorLabel.Text)
        progress.MaxValue = 100
        Assert.False(errorLabel.Visible)
    End Sub

    <Fact>
    Public Sub ActValueBeforeAnyMaximumWritesTheErrorTextHidden()
        Dim progress = NewProgress()
        ' With no maximum yet, ActValue still fills in the error text but leaves the label hidden.
        progress.ActValue = 5
        Assert.False(progress.Controls("lblError").Visible)
        Assert.Equal("進捗判定不能　( 設定値： 5 % )", progress.Controls("lblError").Text)
    End Sub

    <Fact>
    Public Sub ActValueOutsideTheBarIsRejected()
        Dim progress = NewProgress()
        progress.MaxValue = 100
        ' One past the maximum of 100 must raise ArgumentOutOfRangeException rather than be
        ' clamped.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() progress.ActValue = 101)
    End Sub

    <Fact>
    Public Sub BaseColourColoursTheControlAndClearsTheLabels()
        Dim progress = NewProgress()
        progress.BackColor_Base = Color.LightSkyBlue
        Assert.Equal(Color.LightSkyBlue, progress.BackColor)
        For Each name In {"lblMinimum", "lblProgress", "lblMaximum"}
            Assert.Equal(Color.Transparent, progress.Controls(name).BackColor)
        Next
    End Sub

    <Fact>
    Public Sub ResizeKeepsTheLabelsBetweenTheEdges()
        Dim progress = NewProgress()
        ' The maximum label is pinned to the right edge, and the value label fills the gap. If
        ' both side labels were 100 wide, the value label would start at 100 and be 300 wide.
        progress.Width = 500
        Dim minimum = progress.Controls("lblMinimum")
        Dim maximum = progress.Controls("lblMaximum")
        Dim actual = progress.Controls("lblProgress")
        Assert.Equal(500, maximum.Right)
        Assert.Equal(minimum.Width, actual.Left)
        Assert.Equal(500 - minimum.Width - maximum.Width, actual.Width)
    End Sub

    <Fact>
    Public Sub ToolboxBitmapIsEmbedded()
        Dim toolbox = CType(Attribute.GetCustomAttribute(GetType(cctProgress), GetType(ToolboxBitmapAttribute)), ToolboxBitmapAttribute)
        ' The bitmap must load from the attribute on the type at the 16 × 16 size the toolbox
        ' uses.
        Assert.Equal(New Size(16, 16), toolbox.GetImage(GetType(cctProgress)).Size)
    End Sub
End Class
