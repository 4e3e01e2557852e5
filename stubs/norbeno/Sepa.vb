' Stand-in for the maker's norbeno library (not to be had): the data of a SEPA direct-debit order
' (the Spanish "cuaderno 19.14") and its writer, which produces the ISO 20022 message pain.008.001.02
' (CstmrDrctDbtInitn) of the SEPA Core scheme.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace norbeno.Bancos

    Public Enum CategoriaPropositoEnum
        CCBC
    End Enum

    ''' <summary>The SEPA sequence types (SeqTp).</summary>
    Public Enum TiposAdeudosEnum
        FRST
        RCUR
        OOFF
        FNAL
    End Enum

End Namespace

Namespace norbeno.Bancos.SEPA

    ''' <summary>A Spanish account; its IBAN is PrefijoIBAN (country and check digits) + Entidad + Oficina + DC + NumeroCuenta.</summary>
    Public Class CuentaBancaria
        Public PrefijoIBAN, Entidad, Oficina, DC, NumeroCuenta, BIC As String

        Public Function IBAN() As String
            Return PrefijoIBAN & Entidad & Oficina & DC & NumeroCuenta
        End Function
    End Class

    Public Class DatosFichero
        Public Presentador As New DatosPresentador
        Public FechaCargo, FechaSoporte As Date
        Public ReferenciaIdentificativa As String
        Public Acreedores As New List(Of DatosAcreedor)
    End Class

    Public Class DatosPresentador
        Public Nombre, NIF, Sufijo, EntidadReceptora, Oficina As String
    End Class

    Public Class DatosAcreedor
        Public Nombre, NIF, Sufijo, CodigoPais, CodigoPostal, Direccion, Municipio, Provincia, Libre1, Libre2 As String
        Public CuentaAbono As New CuentaBancaria
        Public FechaCobro As Date
        Public DatosRecibo As New List(Of Global.norbeno.Bancos.SEPA.DatosRecibo)
    End Class

    Public Class DatosRecibo
        Public CodigoReferencia, CodigoReferenciaMandato, Concepto, NombreDeudor, NombreTitularDomiciliacion, PropositoAdeudo As String
        Public Importe As Decimal
        Public FechaMandato As Date
        Public CuentaAdeudo As New CuentaBancaria
        Public CategoriaProposito As CategoriaPropositoEnum
        Public TipoAdeudo As TiposAdeudosEnum
        Public CodigoPaisDeudor, DireccionDeudor1, DireccionDeudor2, DireccionDeudor3, TipoIdentificacionDeudor, IdentificacionDeudor,
               IdentificacionDeudorEmisorCodigo, IdentificacionTitularDomiciliacion, IdentificacionTitularDomiciliacionEmisorCodigo,
               IdentificacionUltimoAcreedor, IdentificacionUltimoAcreedorEmisorCodigo, TipoIdentificacionUltimoAcreedor,
               NombreUltimoAcreedor, TITitularDomiciliacion, Libre, Libre2 As String
    End Class

    Public NotInheritable Class Utilidades

        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        ''' <summary>Date and time as yyyyMMddHHmmssfff, for message references and file names.</summary>
        Public Shared Function FechaSEPA(Fecha As Date) As String
            Return Fecha.ToString("yyyyMMddHHmmssfff", Inv)
        End Function

        ''' <summary>
        ''' Writes the pain.008.001.02 message of Datos to Salida (left open): a group header, one payment
        ''' information block per creditor and sequence type, and one transaction per receipt. Only the
        ''' elements SEPA Core needs are written; the receipt's category of purpose is not (CCBC is not an
        ''' ISO category purpose code).
        ''' </summary>
        Public Shared Sub GeneraFichero19_14(Datos As DatosFichero, Salida As Stream)
            Dim recibos = Datos.Acreedores.SelectMany(Function(a) a.DatosRecibo).ToList
            Using w = XmlWriter.Create(Salida, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True})
                w.WriteStartElement("Document", "urn:iso:std:iso:20022:tech:xsd:pain.008.001.02")
                w.WriteStartElement("CstmrDrctDbtInitn")
                w.WriteStartElement("GrpHdr")
                w.WriteElementString("MsgId", Datos.ReferenciaIdentificativa)
                w.WriteElementString("CreDtTm", Datos.FechaSoporte.ToString("yyyy-MM-ddTHH:mm:ss", Inv))
                w.WriteElementString("NbOfTxs", recibos.Count.ToString)
                w.WriteElementString("CtrlSum", Importe(recibos.Sum(Function(r) r.Importe)))
                w.WriteStartElement("InitgPty")
                w.WriteElementString("Nm", Left(Datos.Presentador.Nombre, 70))
                Identificacion(w, "OrgId", IdAcreedor(Datos.Presentador.NIF, Datos.Presentador.Sufijo), False)
                w.WriteEndElement()
                w.WriteEndElement()
                Dim n = 0
                For Each a In Datos.Acreedores
                    For Each grupo In a.DatosRecibo.GroupBy(Function(r) r.TipoAdeudo)
                        n += 1
                        w.WriteStartElement("PmtInf")
                        w.WriteElementString("PmtInfId", Datos.ReferenciaIdentificativa & "-" & n)
                        w.WriteElementString("PmtMtd", "DD")
                        w.WriteElementString("NbOfTxs", grupo.Count.ToString)
                        w.WriteElementString("CtrlSum", Importe(grupo.Sum(Function(r) r.Importe)))
                        w.WriteStartElement("PmtTpInf")
                        Codigo(w, "SvcLvl", "SEPA")
                        Codigo(w, "LclInstrm", "CORE")
                        w.WriteElementString("SeqTp", grupo.Key.ToString)
                        w.WriteEndElement()
                        w.WriteElementString("ReqdColltnDt", a.FechaCobro.ToString("yyyy-MM-dd", Inv))
                        w.WriteStartElement("Cdtr")
                        w.WriteElementString("Nm", Left(a.Nombre, 70))
                        w.WriteStartElement("PstlAdr")
                        w.WriteElementString("Ctry", a.CodigoPais)
                        w.WriteElementString("AdrLine", Left(a.Direccion, 70))
                        w.WriteElementString("AdrLine", Left(Trim(a.CodigoPostal & " " & a.Municipio & " " & a.Provincia), 70))
                        w.WriteEndElement()
                        w.WriteEndElement()
                        Cuenta(w, "CdtrAcct", a.CuentaAbono.IBAN)
                        Agente(w, "CdtrAgt", a.CuentaAbono.BIC)
                        w.WriteElementString("ChrgBr", "SLEV")
                        w.WriteStartElement("CdtrSchmeId")
                        Identificacion(w, "PrvtId", IdAcreedor(a.NIF, a.Sufijo), True)
                        w.WriteEndElement()
                        For Each r In grupo
                            w.WriteStartElement("DrctDbtTxInf")
                            w.WriteStartElement("PmtId")
                            w.WriteElementString("EndToEndId", r.CodigoReferencia)
                            w.WriteEndElement()
                            w.WriteStartElement("InstdAmt")
                            w.WriteAttributeString("Ccy", "EUR")
                            w.WriteString(Importe(r.Importe))
                            w.WriteEndElement()
                            w.WriteStartElement("DrctDbtTx")
                            w.WriteStartElement("MndtRltdInf")
                            w.WriteElementString("MndtId", r.CodigoReferenciaMandato)
                            w.WriteElementString("DtOfSgntr", r.FechaMandato.ToString("yyyy-MM-dd", Inv))
                            w.WriteEndElement()
                            w.WriteEndElement()
                            Agente(w, "DbtrAgt", r.CuentaAdeudo.BIC)
                            w.WriteStartElement("Dbtr")
                            w.WriteElementString("Nm", Left(r.NombreDeudor, 70))
                            w.WriteEndElement()
                            Cuenta(w, "DbtrAcct", r.CuentaAdeudo.IBAN)
                            If r.PropositoAdeudo <> "" Then Codigo(w, "Purp", r.PropositoAdeudo)
                            w.WriteStartElement("RmtInf")
                            w.WriteElementString("Ustrd", Left(r.Concepto, 140))
                            w.WriteEndElement()
                            w.WriteEndElement()
                        Next
                        w.WriteEndElement()
                    Next
                Next
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
        End Sub

        ''' <summary>The SEPA creditor identifier: country, ISO 7064 check digits over NIF + "ES00", suffix (business code), NIF.</summary>
        Private Shared Function IdAcreedor(NIF As String, Sufijo As String) As String
            Return "ES" & (98 - tsl5.Bancos.Genericas.Modulo97(NIF & "ES00")).ToString("00") & Sufijo & NIF
        End Function

        Private Shared Function Importe(Valor As Decimal) As String
            Return Valor.ToString("0.00", Inv)
        End Function

        Private Shared Sub Codigo(w As XmlWriter, Elemento As String, Valor As String)
            w.WriteStartElement(Elemento)
            w.WriteElementString("Cd", Valor)
            w.WriteEndElement()
        End Sub

        Private Shared Sub Identificacion(w As XmlWriter, Tipo As String, Id As String, EsquemaSEPA As Boolean)
            w.WriteStartElement("Id")
            w.WriteStartElement(Tipo)
            w.WriteStartElement("Othr")
            w.WriteElementString("Id", Id)
            If EsquemaSEPA Then
                w.WriteStartElement("SchmeNm")
                w.WriteElementString("Prtry", "SEPA")
                w.WriteEndElement()
            End If
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub

        Private Shared Sub Cuenta(w As XmlWriter, Elemento As String, IBAN As String)
            w.WriteStartElement(Elemento)
            w.WriteStartElement("Id")
            w.WriteElementString("IBAN", IBAN)
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub

        ' An agent without BIC is written as "NOTPROVIDED", as SEPA allows for IBAN-only payments.
        Private Shared Sub Agente(w As XmlWriter, Elemento As String, BIC As String)
            w.WriteStartElement(Elemento)
            w.WriteStartElement("FinInstnId")
            If BIC <> "" Then
                w.WriteElementString("BIC", BIC)
            Else
                w.WriteStartElement("Othr")
                w.WriteElementString("Id", "NOTPROVIDED")
                w.WriteEndElement()
            End If
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub

    End Class

End Namespace
