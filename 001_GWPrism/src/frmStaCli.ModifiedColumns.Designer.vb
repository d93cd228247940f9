Option Strict Off
Option Explicit On
Partial Public Class frmStaCli
#Region "Windows Form Designer generated code "
	
	Friend WithEvents txtPPrec11 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT11 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT11 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays10 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec10 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT10 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT10 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays9 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec9 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT9 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT9 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays8 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec8 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT8 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT8 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays7 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec7 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT7 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT7 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays6 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec6 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT6 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT6 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays5 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec5 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT5 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT5 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays4 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec4 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT4 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT4 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays3 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec3 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT3 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT3 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays2 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec2 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT2 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT2 As System.Windows.Forms.TextBox
	Friend WithEvents txtPWetDays1 As System.Windows.Forms.TextBox
	Friend WithEvents txtPPrec1 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMinT1 As System.Windows.Forms.TextBox
	Friend WithEvents txtPMaxT1 As System.Windows.Forms.TextBox
	Friend WithEvents cmdChgMinT As System.Windows.Forms.Button
	Friend WithEvents cmdChgMaxT As System.Windows.Forms.Button
	Friend WithEvents cmdChgMeanP As System.Windows.Forms.Button
	Friend WithEvents cmdChgNumWDs As System.Windows.Forms.Button
	Friend WithEvents cmdChgAnnMeanP As System.Windows.Forms.Button
	Friend WithEvents cmdChgAnnNumWDs As System.Windows.Forms.Button
	Friend WithEvents lblMLat As System.Windows.Forms.TextBox
	Friend WithEvents lblMLong As System.Windows.Forms.TextBox
	Friend WithEvents lblMElev As System.Windows.Forms.TextBox
	Friend WithEvents lblPrevElev As System.Windows.Forms.Label
#End Region 
End Class
