Imports System.Reflection

' Drives Form1 as a user would: fills the text boxes, presses the buttons and answers the
' message boxes they show.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts from a fresh
    ''' form with no totals.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        ' Showing the form creates its window, which Focus, ActiveControl and DrawToBitmap in the
        ' tests rely on.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' Searches nested containers too and takes the first match; an unknown name throws because
        ' the result array is empty.
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ' Presses the button and answers the message box it shows with reply; returns the box's
    ' caption and message, or Nothing when no box was shown.
    Private Function Press(name As String, Optional reply As DialogResult = DialogResult.OK) As String()
        ' Stays Nothing unless the tick handler sees a second open form before PerformClick
        ' returns.
        Dim box As String() = Nothing
        Dim timer As New Timer With {.Interval = 50}
        ' A modal box blocks PerformClick inside its own message loop, and this tick runs in that
        ' loop to read and close the box.
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open IsNot form Then
                        timer.Stop()
                        ' Any open form other than the one under test is taken as the box, and its
                        ' message is read from a private field by reflection.
                        Dim message = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        box = {open.Text, CStr(message.GetValue(open))}
                        ' Setting DialogResult closes the modal box, which lets PerformClick
                        ' return.
                        open.DialogResult = reply
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        Find(Of Button)(name).PerformClick()
        ' Disposing stops the timer so it cannot fire during a later test when no box was shown.
        timer.Dispose()
        Return box
    End Function

    Private Function Calculate(name As String, pieces As String) As String()
        Find(Of TextBox)("txtWorkerName").Text = name
        Find(Of TextBox)("txtNumberOfPieces").Text = pieces
        Return Press("btnCalculate")
    End Function

    Private Function Summary() As String
        ' Index 1 is the message; if no box appears, indexing Nothing throws.
        Return Press("btnSummary")(1)
    End Function

    Private Shared Function SummaryOf(pieces As Integer, pay As Decimal, average As Decimal) As String
        ' Currency text uses the current culture, the same way the label values are formatted in
        ' the assertions.
        Return "Piecework Summary Information" & Environment.NewLine &
            "Total number of pieces: " & pieces & Environment.NewLine &
            "Total pay: " & pay.ToString("c") & Environment.NewLine &
            "Average pay: " & average.ToString("c")
    End Function

    <Fact>
    Public Sub StartShowsDateAndNameAndDrawsEveryCaption()
        Dim status = Find(Of StatusStrip)("StatusStrip1").Items("ssNameDate")
        Assert.Equal(Today.ToString("d") & " - Jordan Reed", status.Text)
        For Each name In {"btnCalculate", "btnSummary", "btnClear", "btnClearAll", "btnExit"}
            Dim button = Find(Of Button)(name)
            Dim picture As New Bitmap(button.Width, button.Height)
            ' The caption test compares pixels rather than reading Text, so a caption that is set
            ' but not drawn fails.
            button.DrawToBitmap(picture, New Rectangle(Point.Empty, button.Size))
            ' Inside the border, the caption is the only thing drawn on the face.
            Dim face = picture.GetPixel(4, 4)
            Dim drawn = False
            ' The 4-pixel margin skips the border; for a 75x23 button the scan covers x 4 to 70
            ' and y 4 to 18.
            For x = 4 To button.Width - 5
                For y = 4 To button.Height - 5
                    drawn = drawn OrElse picture.GetPixel(x, y) <> face
                Next
            Next
            Assert.True(drawn, name & " shows no caption")
        Next
    End Sub

    <Fact>
    Public Sub CalculateShowsPayAndEnablesSummary()
        ' Nothing means valid input raised no box; 250 pieces fall in the 200–399 tier, so 250 ×
        ' 0.55 = 137.50.
        Assert.Null(Calculate("Ann", "250"))
        Assert.Equal(137.5D.ToString("c"), Find(Of Label)("lblPay").Text)
        Assert.True(Find(Of Button)("btnSummary").Enabled)
    End Sub

    <Theory>
    <InlineData(199, 0.5)>
    <InlineData(200, 0.55)>
    <InlineData(399, 0.55)>
    <InlineData(400, 0.6)>
    <InlineData(599, 0.6)>
    <InlineData(600, 0.65)>
    Public Sub CalculatePaysEveryPieceAtTheRateOfItsTier(pieces As Integer, rate As Double)
        Calculate("Ann", pieces.ToString())
        ' CDec turns the rate into a Decimal so the product is exact, for example 400 × 0.6 =
        ' 240.00.
        Assert.Equal((pieces * CDec(rate)).ToString("c"), Find(Of Label)("lblPay").Text)
    End Sub

    <Theory>
    <InlineData("", "250", "You must enter workers name")>
    <InlineData("Ann", "0", "Number of pieces must be a positive, numeric integer value")>
    <InlineData("Ann", "-5", "Number of pieces must be a positive, numeric integer value")>
    <InlineData("Ann", "abc", "Number of pieces must be a positive, numeric integer value")>
    Public Sub CalculateRejectsBadInputAndCountsNothing(name As String, pieces As String, message As String)
        Assert.Equal({"Input Error", message}, Calculate(name, pieces))
        Assert.Equal("", Find(Of Label)("lblPay").Text)
        ' The Summary button stays disabled because rejected input adds nothing to the totals.
        Assert.False(Find(Of Button)("btnSummary").Enabled)
    End Sub

    <Fact>
    Public Sub SummaryShowsTotalsAndAverageAndFocusesName()
        Calculate("Ann", "250")
        Calculate("Bo", "100")
        ' Focus is moved away first so the ActiveControl check proves that Summary moves it back.
        Find(Of TextBox)("txtNumberOfPieces").Focus()
        ' 250 pieces pay 137.50 and 100 pay 50.00, giving 350 pieces and 187.50; averaged over two
        ' workers, that is 93.75.
        Assert.Equal({"Summary Data", SummaryOf(350, 187.5D, 93.75D)}, Press("btnSummary"))
        Assert.Same(Find(Of TextBox)("txtWorkerName"), form.ActiveControl)
    End Sub

    <Fact>
    Public Sub ClearEmptiesInputsAndKeepsTotals()
        Calculate("Ann", "250")
        Assert.Null(Press("btnClear"))
        Assert.Equal("", Find(Of TextBox)("txtWorkerName").Text)
        Assert.Equal("", Find(Of TextBox)("txtNumberOfPieces").Text)
        Assert.Equal("", Find(Of Label)("lblPay").Text)
        ' Totals survive Clear, so the summary still reports one worker with 250 pieces.
        Assert.Equal(SummaryOf(250, 137.5D, 137.5D), Summary())
    End Sub

    <Fact>
    Public Sub ClearAllAnsweredYesClearsInputsAndTotals()
        Calculate("Ann", "250")
        Assert.Equal({"Clear All", "Are you sure you'd like to clear all?"}, Press("btnClearAll", DialogResult.Yes))
        Assert.Equal("", Find(Of TextBox)("txtWorkerName").Text)
        Assert.Equal("", Find(Of Label)("lblPay").Text)
        Assert.False(Find(Of Button)("btnSummary").Enabled)
        Calculate("Bo", "100")
        ' After the totals are reset, only Bo counts: 100 × 0.5 = 50.00, averaged over one worker.
        Assert.Equal(SummaryOf(100, 50D, 50D), Summary())
    End Sub

    <Fact>
    Public Sub ClearAllAnsweredNoChangesNothing()
        Calculate("Ann", "250")
        Press("btnClearAll", DialogResult.No)
        Assert.Equal("Ann", Find(Of TextBox)("txtWorkerName").Text)
        Assert.Equal("250", Find(Of TextBox)("txtNumberOfPieces").Text)
        Assert.Equal(137.5D.ToString("c"), Find(Of Label)("lblPay").Text)
        Assert.Equal(SummaryOf(250, 137.5D, 137.5D), Summary())
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Press("btnExit")
        ' The form is checked for disposal rather than visibility, since closing a shown form
        ' disposes it.
        Assert.True(form.IsDisposed)
    End Sub
End Class
