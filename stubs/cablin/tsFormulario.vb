' Stand-in for the maker's cablin library (not to be had): the base form of the plug-in's
' header/lines screens, the tab control of their lines grids and the placing of the toolbar.
Namespace cablin

    Public Class tsFormulario
        Inherits Form
        ''' <summary>The header/lines controller of the form; a clCabLin built on the form sets it.</summary>
        Public clCabecera As clCabLin
    End Class

    Public Class TsTabControl
        Inherits TabControl
    End Class

    Partial Public Module clFuncionesGenericas
        ''' <summary>Places the toolbar (the plug-in's ucBarraGenerica) at the top left of the form.</summary>
        Public Sub AgregaBarraGenerica(Formulario As Form, Barra As Object)
            Dim b As Control = Barra
            Formulario.Controls.Add(b)
            b.Location = New Point(0, 0)
            b.BringToFront()
        End Sub
    End Module

End Namespace
