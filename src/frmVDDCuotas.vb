''' <summary>
''' The fee-period drop-down of frmCuotas: frmVDDPeriodo's list of cuotas under the name frmCuotas
''' uses.
''' </summary>
Public Class frmVDDCuotas
    Inherits frmVDDPeriodo
End Class
