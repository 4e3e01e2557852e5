''' <summary>
''' A drop-down form that collects the values for the search condition chosen in the owning
''' frmSelecEntidades grid. On Open it reads the "Condicion" column and calls the matching
''' "Apertura_" method of Condiciones, passing itself. On accept it calls the matching "Aceptar_"
''' method and closes only if that method returns no message. SCondicion carries the condition
''' between these steps.
''' </summary>
Public Class frmVDDValoresBusqueda

  ''[ 5 ] Referido a la ventana
  Private clven As cablin.clVentana

  Public clcab As cablin.clCabLin

  Friend SCondicion As String

  Private Sub frmVDDValoresBusqueda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    Select Case e.KeyChar
      ' Esc.
      Case Chr(cablin.clCabLin.RejillaFuncion.REJ_ESC)

      Case Chr(27)

        ' ?
      Case Chr(cablin.clCabLin.RejillaFuncion.REJ_AYUDA)

        '  F5
      Case Chr(cablin.clCabLin.RejillaFuncion.REJ_REFRESCAR)
        ' F5 accepts, the same as clicking the button.
        Me.btAceptar_Click(Nothing, Nothing)

        '  F10
      Case Chr(cablin.clCabLin.RejillaFuncion.REJ_VENTANA)

    End Select
  End Sub

  ''[7] Referido a Ejecucion de Codigo
  Public Sub New()

      ' Llamada necesaria para el Diseñador de Windows Forms.
      InitializeComponent()

      ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

  End Sub

  Private Sub frmVDDValoresBusqueda_Open(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Open
    Try
      Dim tfrm As frmSelecEntidades
      tfrm = Me.OwnerControl.FindForm
      SCondicion = tfrm.TsrejParametros.Columns("Condicion").Value.ToString.ToUpper
      If SCondicion = "" Then
        Throw New Exception("Antes debe escoger un tipo de condición")
      End If

      Try
        ' Removes any control named UC left from an earlier opening; if there is none, the error
        ' is ignored.
        Me.Controls("UC").Dispose()
      Catch ex As Exception

      End Try

      Dim tobj As New Condiciones
      Dim tty As Type
      tty = GetType(Condiciones)
      ' Example: "Entre fechas" becomes "Apertura_ENTREFECHAS". If no method matches, tmi is
      ' Nothing, Invoke fails, and the message box reports it.
      Dim tmi As Reflection.MethodInfo = tty.GetMethod("Apertura_" & SCondicion.Replace(" ", String.Empty))
      Dim Objeto(0) As Object
      Objeto(0) = Me
      Dim Parametros() As Object = Objeto
      tmi.Invoke(tobj, Parametros)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
    End Try
  End Sub

  Private Sub btAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAceptar.Click
    Try
      Dim tty As Type
      Dim tobj As New Condiciones
      tty = GetType(Condiciones)
      Dim tmi As Reflection.MethodInfo = tty.GetMethod("Aceptar_" & SCondicion.Replace(" ", String.Empty))
      Dim SMsg As String = ""
      Dim Parametros() As Object = {Me, SMsg}
      tmi.Invoke(tobj, Parametros)
      If Parametros(1).ToString <> "" Then
        Throw New Exception(Parametros(1).ToString)
      End If
      CloseDropDown()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
    End Try
  End Sub

  Private Sub frmVDDValoresBusqueda_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    Dim tfrm As frmSelecEntidades
    tfrm = Me.OwnerControl.FindForm
    ' An empty condition closes the drop-down at once, with no message.
    SCondicion = tfrm.TsrejParametros.Columns("Condicion").Value.ToString.ToUpper
    If SCondicion = "" Then
      CloseDropDown()
    End If
  End Sub

End Class
