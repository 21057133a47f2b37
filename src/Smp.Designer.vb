Partial Class Smp
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Button_Demo As System.Windows.Forms.Button
	Public WithEvents Button_Close As System.Windows.Forms.Button
	Public WithEvents Button_Open As System.Windows.Forms.Button
	Public WithEvents Button_End As System.Windows.Forms.Button
	Public WithEvents Button_FastStop As System.Windows.Forms.Button
	Public WithEvents Button_Reset As System.Windows.Forms.Button
	Public WithEvents Button_Ccw_Index As System.Windows.Forms.Button
	Public WithEvents Button_Cw_Index As System.Windows.Forms.Button
	Public WithEvents Button_Rtn As System.Windows.Forms.Button
	Public WithEvents Button_Org As System.Windows.Forms.Button
	Public WithEvents Button_Ccw_Scan As System.Windows.Forms.Button
	Public WithEvents Button_Cw_Scan As System.Windows.Forms.Button
	Public WithEvents Button_DataSet As System.Windows.Forms.Button
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label_Message As System.Windows.Forms.Label
	Public WithEvents Label_NowAddress As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Button_Env As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Button_ClrError As System.Windows.Forms.Button
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Button_SlowStop As System.Windows.Forms.Button
	Public WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents Button_ExtLatchClr As System.Windows.Forms.Button
	Public WithEvents Button_ReadExtIn0 As System.Windows.Forms.Button
	Public WithEvents Label_Message_ExtIO As System.Windows.Forms.Label
	Friend WithEvents Label_ExtIn3 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtIn1 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtIn2 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtIn0 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtOut3 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtOut1 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtOut2 As System.Windows.Forms.Label
	Friend WithEvents Label_ExtOut0 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents Label_SlaveIn3 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveIn1 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveIn2 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveIn0 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveOut3 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveOut1 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveOut2 As System.Windows.Forms.Label
	Friend WithEvents Label_SlaveOut0 As System.Windows.Forms.Label
	Private Shared m_vb6FormDefInstance As Smp
	Private Shared m_InitializingDefInstance As Boolean
	Private hDev As Integer
	Private hUnit As Integer
	Private hInPort1 As Integer
	Private hOutPort1 As Integer
	Private hInPort2 As Integer
	Private hOutPort2 As Integer
End Class
