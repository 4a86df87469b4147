' TEMPORARY compile-only scaffolding for the logbook branch until Form_meals and Form_Line_chart
' land on main; delete then.
Partial Public Class Form_meals
    Inherits System.Windows.Forms.Form
End Class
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
