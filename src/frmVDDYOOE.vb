''' <summary>
''' Empty drop-down form that inherits all behaviour from the C1 DropDownForm.
''' </summary>
Public Class frmVDDYOOE : Inherits C1.Win.C1Input.DropDownForm


End Class
