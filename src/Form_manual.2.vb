Option Strict Off
Option Explicit On
Partial Public Class Form_manual
	Inherits System.Windows.Forms.Form
	
	Private Sub Label1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
		' Late-bound; a sender without ImageIndex fails at run time.
		sender.ImageIndex = 1
	End Sub
	
	Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
		' Index 0 restores the resting image.
		sender.ImageIndex = 0
	End Sub
End Class
