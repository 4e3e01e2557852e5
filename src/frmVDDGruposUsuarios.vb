' Declares an empty public class with the cablin namespace imported.
Imports cablin


Public Class frmVDDGruposUsuarios

End Class
