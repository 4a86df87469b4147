' TEMPORARY compile-only scaffolding for the logbook branch until Form_Line_chart lands on main;
' delete then.
Partial Public Class Form_Line_chart
    Inherits System.Windows.Forms.Form
    Public Sub Main_Load()
    End Sub
    Public Sub show_chart_1(ByVal d1 As Date, ByVal d2 As Date)
    End Sub
    Public Sub show_chart_2(ByVal d1 As Date, ByVal d2 As Date)
    End Sub
    Public pvimg_Chart As New Dictionary(Of String, Image)
End Class
