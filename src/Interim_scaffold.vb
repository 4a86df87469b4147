' TEMPORARY scaffolding so Form_main compiles before the meter (issue 6) and Form_meals (issue 4)
' reach main; delete this file when they land.
Public Class Form_meals
    Inherits Form
    Public Sub Main_Load()
    End Sub
End Class
