' Asks the user to confirm before the member form closes, unless the clCab control's Estado reads
' "S/I". The text boxes and clCab are public WithEvents fields, so they can be reached from
' outside the class and their events handled with Handles clauses.
Partial Public Class frmSocios
    Inherits cablin.tsFormulario

    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents TextBox16 As System.Windows.Forms.TextBox
    Public WithEvents TextBox17 As System.Windows.Forms.TextBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox14 As System.Windows.Forms.TextBox
    Public WithEvents TextBox13 As System.Windows.Forms.TextBox
    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents TextBox10 As System.Windows.Forms.TextBox
    Public WithEvents TextBox26 As System.Windows.Forms.TextBox
    Public WithEvents TextBox7 As System.Windows.Forms.TextBox
    Public WithEvents tbNumeroSocio As System.Windows.Forms.TextBox
    Public WithEvents TextBox11 As System.Windows.Forms.TextBox
    Public WithEvents tbMiembroDe As System.Windows.Forms.TextBox
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents TextBox28 As System.Windows.Forms.TextBox
    Public WithEvents TextBox29 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Estado value decides whether closing the form needs confirmation.
    ''' </summary>
    Public WithEvents clCab As cablin.clCabLin

#Region "Propiedades"
#End Region

#Region "Metodos"
    ''' <summary>
    ''' Runs on every close request for this form, whatever its source.
    ''' </summary>
    Private Sub frmSocios_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A state equal to "S/I" lets the form close silently with no prompt.
        If clCab.Estado <> "S/I" Then
            ' Answering No sets Cancel to True and keeps the form open, while Yes leaves Cancel
            ' False so the close goes ahead.
            e.Cancel = (MsgBox("¿Está seguro de salir de la aplicación?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "¡Atención!") = MsgBoxResult.No)
        End If
    End Sub

#End Region

End Class
