''' <summary>
''' A control panel for two 8-bit digital I/O ports on the device whose ID is stored in DevId. SetId
''' must run after the form has loaded, because it uses the checkbox and label arrays that the Load
''' handler builds. SetId reads each port's direction and current output byte and shows them in the
''' radio buttons and checkboxes. It then starts a 100 ms timer that copies the input levels into
''' the labels. Each checkbox change edits one bit of the cached output byte for its port and writes
''' the whole byte back, while each radio button sets a port's direction.
''' </summary>
Public Class KDIOForm

	Private DevId As Integer

	''' <summary>
	''' Holds two cached output bytes: index 0 is port 1 and index 1 is port 2. The write handlers
	''' change one bit and then send the whole byte, so this cache must match the device before any
	''' checkbox changes, which is why SetId fills it from the device first.
	''' </summary>
	Private DOUTStatus(1) As Byte
	''' <summary>
	''' In each of these arrays, element i stands for bit i of its port.
	''' </summary>
	Dim P1OUT() As CheckBox
	Dim P2OUT() As CheckBox
	Dim P1ST() As Label
	Dim P2ST() As Label

	Public Sub New()
		MyBase.New()

		InitializeComponent()
	End Sub

	Public Sub SetId(ByVal Id As Short)
		Dim Ret As Integer

		DevId = Id

		Me.Text = "ID = " & DevId & "  Panel"

		Dim P1IOSEL As Byte
		Dim P2IOSEL As Byte
		Ret = TUSBK16DIO_DirRead(DevId, P1IOSEL, P2IOSEL)
		If Ret <> 0 Then
			TUSBK02AD_ErrorDisp(Ret)
			Me.Close()
			Exit Sub
		End If

		' Checking a radio button fires its CheckedChanged handler, which sends the same direction
		' back through TUSBK16DIO_Dir.
		If P1IOSEL <> 0 Then
			P1IOSEL2.Checked = True
		Else
			P1IOSEL1.Checked = True
		End If
		If P2IOSEL <> 0 Then
			P2IOSEL2.Checked = True
		Else
			P2IOSEL1.Checked = True
		End If

		' The output bytes are loaded before the checkboxes are set, so the writes those checkbox
		' changes trigger send the values just read.
		Ret = TUSBK16DIO_OutputRead(DevId, DOUTStatus(0), DOUTStatus(1))
		If Ret <> 0 Then
			TUSBK02AD_ErrorDisp(Ret)
			Me.Close()
			Exit Sub
		End If

		Dim BitCnt As Integer
		Dim i As Byte
		BitCnt = 1
		' BitCnt takes the values 1, 2, 4 up to 128. For example, DOUTStatus(0) = 5 checks
		' P1OUT(0) and P1OUT(2). This loop only checks boxes and never unchecks them.
		For i = 0 To 7
			If (DOUTStatus(0) And BitCnt) Then
				P1OUT(i).Checked = True
			End If
			If (DOUTStatus(1) And BitCnt) Then
				P2OUT(i).Checked = True
			End If
			BitCnt = BitCnt * 2
		Next

		' Fills the labels at once instead of waiting for the first timer tick.
		Call IoCheck()

		Timer1.Interval = 100
		Timer1.Enabled = True
	End Sub

	Private Sub KDIOForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		P1OUT = New CheckBox() {P1OUT0, P1OUT1, P1OUT2, P1OUT3, P1OUT4, P1OUT5, P1OUT6, P1OUT7}
		P2OUT = New CheckBox() {P2OUT0, P2OUT1, P2OUT2, P2OUT3, P2OUT4, P2OUT5, P2OUT6, P2OUT7}
		P1ST = New Label() {P1ST0, P1ST1, P1ST2, P1ST3, P1ST4, P1ST5, P1ST6, P1ST7}
		P2ST = New Label() {P2ST0, P2ST1, P2ST2, P2ST3, P2ST4, P2ST5, P2ST6, P2ST7}
	End Sub

	Private Sub IoCheck()
		Dim Ret As Short
		Dim P1 As Byte
		Dim P2 As Byte
		Ret = TUSBK16DIO_Read(DevId, P1, P2)
		' A failed read leaves the last levels shown rather than painting them all Low.
		If Ret <> 0 Then
			Exit Sub
		End If
		Dim BitCnt As Short
		Dim i As Short
		BitCnt = 1
		' Each bit i of P1 and P2 sets label i to High when the bit is 1 and Low when it is 0.
		For i = 0 To 7
			If (P1 And BitCnt) Then
				P1ST(i).Text = "High"
			Else
				P1ST(i).Text = "Low"
			End If
			If (P2 And BitCnt) Then
				P2ST(i).Text = "High"
			Else
				P2ST(i).Text = "Low"
			End If
			BitCnt = BitCnt * 2
		Next
	End Sub

	Private Sub P1IOSEL1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1IOSEL1.CheckedChanged
		If sender.Checked Then
			Dim Ret As Short
			' The arguments are the port index (0 for port 1) and the direction value. A value of
			' 1 matches the nonzero direction that SetId maps to the second radio button.
			Ret = TUSBK16DIO_Dir(DevId, 0, 0)
			If Ret <> 0 Then
				TUSBK02AD_ErrorDisp(Ret)
			End If
		End If
	End Sub

	Private Sub P1IOSEL2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1IOSEL2.CheckedChanged
		If sender.Checked Then
			Dim Ret As Short
			Ret = TUSBK16DIO_Dir(DevId, 0, 1)
			If Ret <> 0 Then
				TUSBK02AD_ErrorDisp(Ret)
			End If
		End If
	End Sub

	Private Sub P1OUT_Changed(ByVal index As Integer)
		Dim Port As Byte
		' Math.Pow returns a Double, which is converted to a Byte. For indexes 0 to 7 this gives 1
		' to 128; for example, index 3 gives 8, and the And Not (8) below clears only bit 3.
		Port = System.Math.Pow(2, index)
		' CheckState is converted to Boolean, so Unchecked (0) clears the bit and any other state
		' sets it.
		If P1OUT(index).CheckState Then
			DOUTStatus(0) = DOUTStatus(0) Or Port
		Else
			DOUTStatus(0) = DOUTStatus(0) And Not (Port)
		End If
		Dim Ret As Short
		' Writes the full cached byte to port index 0, not just the bit that changed.
		Ret = TUSBK16DIO_PortWrite(DevId, 0, DOUTStatus(0))
		If Ret <> 0 Then
			TUSBK02AD_ErrorDisp(Ret)
		End If

	End Sub

	Private Sub P1OUT0_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT0.CheckStateChanged
		P1OUT_Changed(0)
	End Sub
	Private Sub P1OUT1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT1.CheckStateChanged
		P1OUT_Changed(1)
	End Sub
	Private Sub P1OUT2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT2.CheckStateChanged
		P1OUT_Changed(2)
	End Sub
	Private Sub P1OUT3_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT3.CheckStateChanged
		P1OUT_Changed(3)
	End Sub
	Private Sub P1OUT4_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT4.CheckStateChanged
		P1OUT_Changed(4)
	End Sub
	Private Sub P1OUT5_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT5.CheckStateChanged
		P1OUT_Changed(5)
	End Sub
	Private Sub P1OUT6_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT6.CheckStateChanged
		P1OUT_Changed(6)
	End Sub
	Private Sub P1OUT7_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1OUT7.CheckStateChanged
		P1OUT_Changed(7)
	End Sub

	Private Sub P2IOSEL1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2IOSEL1.CheckedChanged
		If sender.Checked Then
			Dim Ret As Short
			Ret = TUSBK16DIO_Dir(DevId, 1, 0)
			If Ret <> 0 Then
				TUSBK02AD_ErrorDisp(Ret)
			End If
		End If
	End Sub

	Private Sub P2IOSEL2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2IOSEL2.CheckedChanged
		If sender.Checked Then
			Dim Ret As Short
			Ret = TUSBK16DIO_Dir(DevId, 1, 1)
			If Ret <> 0 Then
				TUSBK02AD_ErrorDisp(Ret)
			End If
		End If
	End Sub

	''' <summary>
	''' Works the same way as P1OUT_Changed, but for port index 1 and DOUTStatus(1).
	''' </summary>
	Private Sub P2OUT_Changed(ByVal index As Integer)
		Dim Port As Byte
		Port = System.Math.Pow(2, index)
		If P2OUT(index).CheckState Then
			DOUTStatus(1) = DOUTStatus(1) Or Port
		Else
			DOUTStatus(1) = DOUTStatus(1) And Not (Port)
		End If
		Dim Ret As Short
		Ret = TUSBK16DIO_PortWrite(DevId, 1, DOUTStatus(1))
		If Ret <> 0 Then
			TUSBK02AD_ErrorDisp(Ret)
		End If

	End Sub

	Private Sub P2OUT0_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT0.CheckStateChanged
		P2OUT_Changed(0)
	End Sub
	Private Sub P2OUT1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT1.CheckStateChanged
		P2OUT_Changed(1)
	End Sub
	Private Sub P2OUT2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT2.CheckStateChanged
		P2OUT_Changed(2)
	End Sub
	Private Sub P2OUT3_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT3.CheckStateChanged
		P2OUT_Changed(3)
	End Sub
	Private Sub P2OUT4_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT4.CheckStateChanged
		P2OUT_Changed(4)
	End Sub
	Private Sub P2OUT5_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT5.CheckStateChanged
		P2OUT_Changed(5)
	End Sub
	Private Sub P2OUT6_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT6.CheckStateChanged
		P2OUT_Changed(6)
	End Sub
	Private Sub P2OUT7_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2OUT7.CheckStateChanged
		P2OUT_Changed(7)
	End Sub

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' When TUSBK16DIO_Chk returns a nonzero result, the panel is hidden and this tick does not
		' poll the inputs.
		If TUSBK16DIO_Chk(DevId) Then
			Me.Hide()
		Else
			Call IoCheck()
		End If
	End Sub

End Class
