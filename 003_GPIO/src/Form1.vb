' Windows form that drives board GPIO pins through calls imported from XWBoard. Each pin button
' parses the pin number from the cmbGPIOPin text and passes it on, so the combo must hold a
' number. The two check boxes call setGPIO_PWM with the same channel, frequency and duty,
' differing only in the last argument (1 or 0). After a call succeeds, checking one box clears the
' other.
Imports XWBoardNet.XWBoard
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting each combo at its first entry means the handlers read a value even if the user
        ' never picks one.
        cmbGPIOPin.SelectedIndex = 0
        cmbFunction.SelectedIndex = 0
        cmbIOMode.SelectedIndex = 0
        cmbPWM.SelectedIndex = 0

    End Sub

    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        ' Text that is not a number in the Int16 range throws here; the parsed value is then
        ' widened to Integer.
        Dim GPIOpin As Integer = Convert.ToInt16(cmbGPIOPin.Text)
        setGPIOOutput(GPIOpin, 1)
    End Sub

    Private Sub btnInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInput.Click
        Dim GPIOpin As Integer = Convert.ToInt16(cmbGPIOPin.Text)
        setGPIOInput(GPIOpin)
    End Sub

    Private Sub btnHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHigh.Click
        Dim GPIOpin As Integer = Convert.ToInt16(cmbGPIOPin.Text)
        Set_GPIO_Pin_Status(GPIOpin, 1)
    End Sub

    Private Sub btnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLow.Click
        Dim GPIOpin As Integer = Convert.ToInt16(cmbGPIOPin.Text)
        Set_GPIO_Pin_Status(GPIOpin, 0)
    End Sub

    Private Sub btnSetAlternateFun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAlternateFun.Click
        Dim GPIOpin As Integer = Convert.ToInt16(cmbGPIOPin.Text)
        ' The list positions, not the texts, are sent, so the order of the entries in cmbFunction
        ' and cmbIOMode decides which codes reach the board.
        setGPIOAltFunc(GPIOpin, cmbFunction.SelectedIndex, cmbIOMode.SelectedIndex)

    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        setGPIO11_ClockOut(1)
    End Sub

    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        setGPIO11_ClockOut(0)
    End Sub

    Private Sub checkBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox1.CheckStateChanged
        If (checkBox1.Checked) = True Then
            ' The last argument 1 starts the signal. Empty or non-numeric text shows "Error Value"
            ' and clears the box again.
            Try
                setGPIO_PWM(Convert.ToInt16(cmbPWM.Text), Convert.ToInt32(txbFrequency.Text), Convert.ToInt16(txbDuty.Text), 1)
            Catch ex As Exception
                MessageBox.Show("Error Value")
                checkBox1.Checked = False
                Exit Sub
            End Try
            ' Unchecking raises checkBox2's handler again, but it does nothing while its box is
            ' unchecked, so the handlers don't loop.
            checkBox2.Checked = False
        End If
    End Sub

    Private Sub checkBox2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox2.CheckStateChanged
        If (checkBox2.Checked) = True Then
            Try
                setGPIO_PWM(Convert.ToInt16(cmbPWM.Text), Convert.ToInt32(txbFrequency.Text), Convert.ToInt16(txbDuty.Text), 0)
            Catch ex As Exception
                MessageBox.Show("Error Value")
                checkBox2.Checked = False
                Exit Sub
            End Try
            ' Same reasoning as in checkBox1's handler: clearing checkBox1 re-enters its handler,
            ' which does nothing when unchecked.
            checkBox1.Checked = False
        End If
    End Sub
End Class
