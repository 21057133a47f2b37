' Reads one input port through AL2A.MC07_BPortIn on hInPort2 when the button is clicked, and shows
' bits 0 to 3 as ON or OFF labels, or the two result codes when the read fails.
Option Strict Off
Option Explicit On

Partial Friend Class Smp
	Inherits System.Windows.Forms.Form

	' Declaration of variables

    Private Sub Button_ReadSlaveIn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReadSlaveIn0.Click
        ' Input from SlaveIo
		Dim Input As Short
        Dim uReturnCode As AL2A.MC07_S_RESULT

        uReturnCode.Initialize()

		' Clears any earlier message, so only the current read's failure text stays shown.
		Label_Message_SlaveIO.Text = ""

		' Port Input.
        If Not AL2A.MC07_BPortIn(hInPort2, Input, uReturnCode) Then
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(uReturnCode.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(uReturnCode.MC07_Result(2))
		Else
			' Check Input Data
            If (Input And &H1) Then
                Label_SlaveIn0.Text = "ON"
            Else
                Label_SlaveIn0.Text = "OFF"
            End If
            If (Input And &H2) Then
                Label_SlaveIn1.Text = "ON"
            Else
                Label_SlaveIn1.Text = "OFF"
            End If
            If (Input And &H4) Then
                Label_SlaveIn2.Text = "ON"
            Else
                Label_SlaveIn2.Text = "OFF"
            End If
            If (Input And &H8) Then
                Label_SlaveIn3.Text = "ON"
            Else
                Label_SlaveIn3.Text = "OFF"
            End If
		End If
	End Sub
End Class
