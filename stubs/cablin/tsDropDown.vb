' Stand-in for the maker's cablin library (not to be had): the drop-down text box of the screens,
' either bound to a header field (Tag NBD) or serving a column (ColumnaEnlazada) of a lines grid (Rejilla).
Namespace cablin

    Public Class tsDropDown
        Inherits C1.Win.C1Input.C1DropDownControl

        Private _rejilla As TSRejilla

        ''' <summary>Typing a character opens the drop-down.</summary>
        Public Property AbrirAlPresionarTecla As Boolean
        ''' <summary>The column of Rejilla whose cells this drop-down fills.</summary>
        Public Property ColumnaEnlazada As String
        Public Property MostrarValorEspecial As Boolean
        Public Property ValorRealOculto As Object

        Public Property Rejilla As TSRejilla
            Get
                Return _rejilla
            End Get
            Set(v As TSRejilla)
                _rejilla = v
                If v IsNot Nothing AndAlso Not v.Desplegables.Contains(Me) Then v.Desplegables.Add(Me)
            End Set
        End Property

        ''' <summary>The key opens the list; its character doesn't stay in the field.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If AbrirAlPresionarTecla AndAlso Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
                OpenDropDown()
            End If
        End Sub
    End Class

End Namespace
