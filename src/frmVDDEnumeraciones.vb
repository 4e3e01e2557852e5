''' <summary>
''' The enumerations drop-down the screens register (any group of enumeraciones, returning its
''' description). It is the unused frmVDDTipoHistorial list under the name the callers use.
''' </summary>
Public Class frmVDDEnumeraciones
    Inherits frmVDDTipoHistorial
End Class
