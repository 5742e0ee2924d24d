' Reads the board's digital inputs when the button is clicked, optionally inverts the low 16 bits,
' and shows the value in hex.
Imports System
Imports System.Windows.Forms
Imports XWBoardNet

Public Class Form1

    Inherits System.Windows.Forms.Form

    Shared Sub Main()
        
        Application.Run(My.Forms.Form1)
    End Sub 'Main



    Public Sub reverse(ByRef dwDI As UInteger)
        If ckbReverse.Checked = True Then
            ' Flips only the low 16 bits, so &H0001 becomes &HFFFE, while any higher bits pass
            ' through unchanged.
            dwDI = dwDI Xor &HFFFFUI
        End If
    End Sub

    Private Sub btnReadDI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReadDI.Click
        Dim dwDI As UInteger = &H0UI
        XWBoard.XWB_ReadDI(16, dwDI)
        reverse(dwDI)
        textBox1.Text = "DI Readback=" + dwDI.ToString("X")
    End Sub

End Class
