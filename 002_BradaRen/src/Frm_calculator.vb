''' <summary>
''' Form class whose body here declares no fields, handlers or methods.
''' </summary>
Public Class Frm_calculator

End Class
