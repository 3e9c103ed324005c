Public Class Form1
    Private intNumberOfWorkers As Integer = 0
    Private intTotalPieces As Integer = 0
    Private decTotalPay As Decimal = 0

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Dislay name in lower right corner on form load
        Dim dtmToday As Date = Today
        Dim strName As String = " - Jordan Reed"

        ' "d" gives the short date in the current culture.
        ssNameDate.Text = dtmToday.ToString("d") & strName

    End Sub

    Private Sub btnCalculate_Click(sender As Object, e As EventArgs) Handles btnCalculate.Click

        ' TryParse sets this to 0 when parsing fails, so the > 0 check also rejects non-numeric
        ' text.
        Dim intPieces As Integer = 0
        Dim decPay As Decimal = 0

        'Validate data entered on form
        If txtWorkerName.Text = String.Empty Then

            MessageBox.Show("You must enter workers name", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf Integer.TryParse(txtNumberOfPieces.Text, intPieces) And intPieces > 0 Then

            'Calculate pay based on pieces made
            Select Case intPieces
                ' Cases are tried in order, so each bound only covers counts above the previous
                ' one. Validation already ensures intPieces is at least 1.
                Case Is <= 199
                    ' One rate applies to every piece, not per tier: 199 pieces pay 99.50 but 200
                    ' pieces pay 110.00. The product is a Double and is converted to Decimal.
                    decPay = CDec(intPieces * 0.5)
                Case Is <= 399
                    decPay = CDec(intPieces * 0.55)
                Case Is <= 599
                    decPay = CDec(intPieces * 0.6)
                Case Is >= 600
                    decPay = CDec(intPieces * 0.65)
            End Select

            'accumulators
            intNumberOfWorkers += 1
            ' Every successful Calculate click counts a new worker, even for a repeated name.
            intTotalPieces += intPieces
            decTotalPay += decPay

            'Update labels and enable summary button
            lblPay.Text = decPay.ToString("c")
            ' Summary stays disabled until a worker is counted, so the average never divides by
            ' zero workers.
            btnSummary.Enabled = True

        Else

            MessageBox.Show("Number of pieces must be a positive, numeric integer value", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        'Exit program
        Me.Close()

    End Sub


    Private Sub btnSummary_Click(sender As Object, e As EventArgs) Handles btnSummary.Click

        Dim strItems As String = ""
        Dim strTotalPay As String = ""
        Dim strAvgPay As String = ""
        Dim decAvgPay As Decimal = 0
        Dim strSummary As String = ""

        'Calculate average pay
        decAvgPay = decTotalPay / intNumberOfWorkers

        'Assign values
        strItems = "Total number of pieces: " & intTotalPieces.ToString
        strTotalPay = "Total pay: " & decTotalPay.ToString("c")
        strAvgPay = "Average pay: " & decAvgPay.ToString("c")

        strSummary = Environment.NewLine & strItems & Environment.NewLine &
                    strTotalPay & Environment.NewLine & strAvgPay

        'Show message box and return focus to worker name textbox
        MessageBox.Show("Piecework Summary Information" & strSummary, "Summary Data",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        txtWorkerName.Focus()

    End Sub

    ''' <summary>
    ''' Only current inputs are cleared and totals remain. Esc also triggers this through
    ''' CancelButton.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        'Clear current worker back to default, return focus to worker name textbox
        txtWorkerName.Clear()
        txtNumberOfPieces.Clear()
        lblPay.Text = ""
        txtWorkerName.Focus()

    End Sub

    Private Sub btnClearAll_Click(sender As Object, e As EventArgs) Handles btnClearAll.Click

        Dim decision As DialogResult

        'Show message box asking each time if the user wants to clear all data, if yes user chooses yes then set form back to clean input screen
        decision = MessageBox.Show("Are you sure you'd like to clear all?", "Clear All",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If decision = DialogResult.Yes Then
            btnClear_Click(sender, e)

            intNumberOfWorkers = 0
            intTotalPieces = 0
            decTotalPay = 0
            ' Disabling again with the count back at zero keeps the summary from dividing by zero.
            btnSummary.Enabled = False

        End If

    End Sub

End Class
