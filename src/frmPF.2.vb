Option Strict Off
Option Explicit On
Partial Public Class frmPF
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
		
	Friend WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents txtTotalProfit As System.Windows.Forms.TextBox
#End Region 
End Class
