' TEMPORARY scaffolding so Form_main compiles before the meter (issue 6) and Form_meals (issue 4)
' reach main; delete this file when they land.
Public Class Form_meals
    Inherits Form
End Class
Public Class Form_infor
    Inherits Form
End Class
