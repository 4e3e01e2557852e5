-- Schema and seed rows of database asajasocios (members, farms, fees, receipts, reference tables,
-- users and permissions of the plug-in). Loaded into an existing, selected database; table names in
-- lower case (the server runs with lower_case_table_names=1). Flags are TINYINT 0/1; text columns the
-- code compares with "" without a null check are NOT NULL DEFAULT ''.
SET NAMES utf8mb4;

-- ---------------------------------------------------------------- reference tables
CREATE TABLE gruposenumeraciones (
  grupo VARCHAR(20) NOT NULL PRIMARY KEY,
  Descripcion VARCHAR(100),
  oculto TINYINT NOT NULL DEFAULT 0
);

CREATE TABLE enumeraciones (
  idenumeracion INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Codigo VARCHAR(60) NOT NULL UNIQUE,
  Grupo VARCHAR(20) NOT NULL,
  Descripcion VARCHAR(255),
  oculto TINYINT NOT NULL DEFAULT 0,
  ValorAlfabetico1 VARCHAR(255),
  ValorAlfabetico2 VARCHAR(255),
  ValorAlfabetico3 VARCHAR(255),
  ValorAlfabeticoLargo TEXT,
  ValorNumerico1 DECIMAL(15,4),
  KEY (Grupo)
);

CREATE TABLE constantesl (
  COD VARCHAR(20) NOT NULL PRIMARY KEY,
  VAN INT NOT NULL DEFAULT 0
);

CREATE TABLE provincias (
  CodigoProvincia CHAR(2) NOT NULL PRIMARY KEY,
  Nombre VARCHAR(100) NOT NULL
);

CREATE TABLE comarcas (
  CodigoComarca CHAR(4) NOT NULL PRIMARY KEY,
  Nombre VARCHAR(100) NOT NULL,
  CodigoProvincia CHAR(2) NOT NULL
);

CREATE TABLE municipios (
  CodigoMunicipio CHAR(5) NOT NULL PRIMARY KEY,
  Nombre VARCHAR(100) NOT NULL,
  CodigoComarca CHAR(4),
  CodigoProvincia CHAR(2) NOT NULL
);

CREATE TABLE codigospostales (
  CodigoMunicipio CHAR(5) NOT NULL,
  CodigoPostal CHAR(5) NOT NULL,
  PRIMARY KEY (CodigoMunicipio, CodigoPostal)
);

CREATE TABLE bancos (
  Codigo CHAR(4) NOT NULL PRIMARY KEY,
  Nombre VARCHAR(100) NOT NULL,
  BIC VARCHAR(11),
  Obsoleto TINYINT NOT NULL DEFAULT 0
);

CREATE TABLE organosdirectivos (
  idorgano INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Descripcion VARCHAR(100) NOT NULL UNIQUE,
  FechaAlta DATETIME,
  FechaBaja DATETIME,
  Observaciones TEXT
);

CREATE TABLE cuotas (
  Periodo INT NOT NULL PRIMARY KEY,
  idSerie INT,
  Concepto VARCHAR(100),
  FechaInicioPeriodo DATETIME,
  FechaFinPeriodo DATETIME,
  ContadorRecibos INT NOT NULL DEFAULT 0,
  Finalizado TINYINT NOT NULL DEFAULT 0,
  ExtensivoRegadio DECIMAL(12,4) NOT NULL DEFAULT 0,
  Frutal DECIMAL(12,4) NOT NULL DEFAULT 0,
  OlivarRegadio DECIMAL(12,4) NOT NULL DEFAULT 0,
  ExtensivoSecano DECIMAL(12,4) NOT NULL DEFAULT 0,
  OlivarSecano DECIMAL(12,4) NOT NULL DEFAULT 0,
  Dehesa DECIMAL(12,4) NOT NULL DEFAULT 0,
  Minimo DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasInd DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasSAT DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasCoop DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasCB DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasSA DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasSL DECIMAL(12,2) NOT NULL DEFAULT 0,
  SinFincasOtros DECIMAL(12,2) NOT NULL DEFAULT 0
);

-- ---------------------------------------------------------------- users and permissions
CREATE TABLE cuentascorreo (
  idCuenta INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Codigo VARCHAR(50) NOT NULL UNIQUE,
  ServidorSMTP VARCHAR(100),
  Remitente VARCHAR(150),
  CuentaCorreo VARCHAR(150),
  Password VARCHAR(100),
  `SSL` TINYINT NOT NULL DEFAULT 0,
  Puerto INT NOT NULL DEFAULT 25,
  Oculto TINYINT NOT NULL DEFAULT 0
);

CREATE TABLE gruposusuarios (
  idGrupo INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Descripcion VARCHAR(100) NOT NULL UNIQUE,
  idGrupoMenu INT
);

CREATE TABLE usuarios (
  idUsuarios INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Usuario VARCHAR(50) NOT NULL UNIQUE,
  Nombre VARCHAR(100) UNIQUE,
  email VARCHAR(150),
  SHA1Passwd VARCHAR(40),
  idGrupo INT,
  idGrupoBD INT,
  idCuenta INT
);

CREATE TABLE permisos (
  CodigoPermiso VARCHAR(50) NOT NULL PRIMARY KEY,
  Descripcion VARCHAR(150)
);

-- Tipo is 'USUARIO' (idUsuarioOGrupo = usuarios.idUsuarios) or 'GRUPO' (gruposusuarios.idGrupo).
CREATE TABLE autorizaciones (
  idautorizacion INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoPermiso VARCHAR(50) NOT NULL,
  Tipo VARCHAR(10) NOT NULL,
  idUsuarioOGrupo INT NOT NULL,
  PermitirConsultas TINYINT NOT NULL DEFAULT 0,
  PermitirModificaciones TINYINT NOT NULL DEFAULT 0,
  PermitirNuevos TINYINT NOT NULL DEFAULT 0,
  PermitirEliminaciones TINYINT NOT NULL DEFAULT 0,
  OtrosPermisos TINYINT NOT NULL DEFAULT 0,
  KEY (CodigoPermiso)
);

-- ---------------------------------------------------------------- members and their lines
CREATE TABLE entidades (
  CodigoEntidad VARCHAR(10) NOT NULL PRIMARY KEY,
  NumeroSocio VARCHAR(10) UNIQUE,
  idTipoSocio INT,
  idTipoDocumentoIdentidad INT,
  DocumentoIdentidad VARCHAR(20) UNIQUE,
  Tratamiento VARCHAR(30),
  RazonSocial VARCHAR(150) NOT NULL UNIQUE,
  FechaAlta DATETIME,
  FechaBaja DATETIME,
  idCausaBaja INT,
  ObservacionesBaja TEXT,
  DocumentoIdentidadRepresentante VARCHAR(20),
  NombreRepresentante VARCHAR(100),
  ApellidosRepresentante VARCHAR(150),
  CodigoEntidadRepresentante VARCHAR(10),
  Direccion VARCHAR(150),
  CodigoPostal VARCHAR(10),
  Poblacion VARCHAR(100),
  CodigoMunicipio CHAR(5),
  Provincia VARCHAR(100),
  Nacion VARCHAR(50),
  TlfFijo VARCHAR(20),
  TlfMovil VARCHAR(20),
  OtroTlf VARCHAR(20),
  email1 VARCHAR(150) NOT NULL DEFAULT '',
  email2 VARCHAR(150) NOT NULL DEFAULT '',
  ComPorEmail TINYINT NOT NULL DEFAULT 0,
  ComPorCorreoOrdinario TINYINT NOT NULL DEFAULT 0,
  ComPorSMS TINYINT NOT NULL DEFAULT 0,
  Observaciones TEXT,
  ObservacionesInternas TEXT,
  idFormaPago INT,
  idFraccionamientoPago INT,
  PrefijoIBAN VARCHAR(4) NOT NULL DEFAULT '',
  CodigoBanco VARCHAR(4) NOT NULL DEFAULT '',
  CodigoOficinaBanco VARCHAR(4) NOT NULL DEFAULT '',
  DigitoControlCuenta VARCHAR(2) NOT NULL DEFAULT '',
  CuentaBancaria VARCHAR(10) NOT NULL DEFAULT '',
  FechaMandato DATETIME,
  TitularCuentaBancaria VARCHAR(150) NOT NULL DEFAULT '',
  idUsuarioCreador INT,
  idUsuarioModificador INT
);

-- Lines of a member follow a change of entidades.CodigoEntidad (the renumbering of frmSocios).
CREATE TABLE fincas (
  idFinca INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoEntidad VARCHAR(10) NOT NULL,
  NombreFinca VARCHAR(150),
  CodigoMunicipio CHAR(5),
  HasExtensivoRegadio DECIMAL(12,4) NOT NULL DEFAULT 0,
  HasFrutal DECIMAL(12,4) NOT NULL DEFAULT 0,
  HasOlivarRegadio DECIMAL(12,4) NOT NULL DEFAULT 0,
  HasExtensivoSecano DECIMAL(12,4) NOT NULL DEFAULT 0,
  HasOlivarSecano DECIMAL(12,4) NOT NULL DEFAULT 0,
  HasDehesa DECIMAL(12,4) NOT NULL DEFAULT 0,
  TotalHas DECIMAL(12,4) NOT NULL DEFAULT 0,
  FOREIGN KEY (CodigoEntidad) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE ON DELETE CASCADE
);

CREATE TABLE informacionarecibir (
  idInformacion INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoEntidad VARCHAR(10) NOT NULL,
  idTipoInformacion INT NOT NULL,
  FOREIGN KEY (CodigoEntidad) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE ON DELETE CASCADE
);

CREATE TABLE miembrosorganos (
  idmiembro INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idorgano INT NOT NULL,
  CodigoEntidad VARCHAR(10) NOT NULL,
  CodigoMunicipio CHAR(5),
  KEY (idorgano),
  FOREIGN KEY (CodigoEntidad) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE ON DELETE CASCADE
);

CREATE TABLE entidadesrelacionadas (
  idrelacion INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoEntidadPadre VARCHAR(10) NOT NULL,
  CodigoEntidadHija VARCHAR(10) NOT NULL,
  FOREIGN KEY (CodigoEntidadPadre) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE ON DELETE CASCADE,
  FOREIGN KEY (CodigoEntidadHija) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE ON DELETE CASCADE
);

-- idFicheroAsociado: ficheros.idFichero of an automatic entry (NULL or 0 = none); Fichero: a file
-- attached by hand in the history grid.
CREATE TABLE historicoentidades (
  idhistorico INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoEntidad VARCHAR(10) NOT NULL,
  idTipo INT,
  Detalle TEXT,
  Fecha DATETIME,
  idUsuario INT,
  NombreFichero VARCHAR(255),
  idFicheroAsociado INT,
  Fichero LONGBLOB,
  FOREIGN KEY (CodigoEntidad) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE ON DELETE CASCADE
);

CREATE TABLE ficheros (
  idFichero INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Descripcion VARCHAR(255),
  Fecha DATETIME,
  idTipo INT,
  Observaciones TEXT,
  Fichero LONGBLOB,
  NombreFichero VARCHAR(255)
);

CREATE TABLE mensajesamoviles (
  idMensaje INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoEntidad VARCHAR(10),
  Asunto TEXT,
  FechaCreacion DATETIME,
  Remitente VARCHAR(50),
  Destinatario VARCHAR(20)
);

-- ---------------------------------------------------------------- receipts
-- CodigoRecibo: series suffix + 2 digits of the period + "-" + counter ("CU26-000001").
-- idUltimoMovimientoEconomico / idUltimoEnumAsociadoEconomico: enumeraciones ids (MOVREC.* / CAUDEV.*).
CREATE TABLE recibos (
  CodigoRecibo VARCHAR(20) NOT NULL PRIMARY KEY,
  CodigoEntidad VARCHAR(10) NOT NULL,
  DocumentoIdentidad VARCHAR(20),
  RazonSocial VARCHAR(150),
  ConceptoAbreviado VARCHAR(30),
  Concepto VARCHAR(255),
  FechaEmision DATETIME,
  Periodo INT,
  Importe DECIMAL(12,2) NOT NULL DEFAULT 0,
  idFormaPago INT,
  MesInicial INT,
  MesFinal INT,
  idFinca INT,
  idSerie INT,
  idUltimoMovimientoEconomico INT,
  FechaUltimoMovimientoEconomico DATETIME,
  idUltimoEnumAsociadoEconomico INT,
  FechaPago DATETIME,
  FechaAnulacion DATETIME,
  KEY (Periodo),
  FOREIGN KEY (CodigoEntidad) REFERENCES entidades (CodigoEntidad) ON UPDATE CASCADE
);

-- idTipoMovimiento: MOVREC.*; idenumasociado: payment form or return cause; idFicheroAsociado: ficheros.
CREATE TABLE movimientosrecibos (
  idmovimiento INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodigoRecibo VARCHAR(20) NOT NULL,
  idTipoMovimiento INT,
  idenumasociado INT,
  Detalles VARCHAR(255),
  FechaMovimiento DATETIME,
  FechaValor DATETIME,
  Observaciones TEXT,
  idUsuario INT,
  idFicheroAsociado INT,
  KEY (CodigoRecibo)
);

-- ---------------------------------------------------------------- templates
CREATE TABLE plantillas (
  idplantilla INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Codigo VARCHAR(50) NOT NULL UNIQUE,
  Descripcion VARCHAR(150),
  Observaciones TEXT,
  idTipo INT,
  idGrupo INT,
  Plantilla LONGBLOB
);

CREATE TABLE parametrosplantillas (
  idparametro INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idplantilla INT NOT NULL,
  Codigo VARCHAR(50),
  idtipoparametro INT,
  KEY (idplantilla)
);

-- ---------------------------------------------------------------- saved searches (frmSelecEntidades)
-- Condiciones.descripcion names the methods of class Condiciones (spaces removed: MYSQL_FECHAALTA ...).
CREATE TABLE condiciones (
  descripcion VARCHAR(50) NOT NULL PRIMARY KEY
);

CREATE TABLE busquedas (
  NumeroBusqueda VARCHAR(10) NOT NULL PRIMARY KEY,
  Descripcion VARCHAR(150),
  IncluirSocios TINYINT NOT NULL DEFAULT 0,
  IncluirOtrasEntidades TINYINT NOT NULL DEFAULT 0,
  IncluirBajas TINYINT NOT NULL DEFAULT 0,
  idgrupobusqueda INT,
  CamposEntidades LONGTEXT,
  CamposFincas LONGTEXT,
  CamposRecibos LONGTEXT
);

CREATE TABLE parametrosbusqueda (
  idparametrobusqueda INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  NumeroBusqueda VARCHAR(10) NOT NULL,
  YOOE VARCHAR(1),
  `NO` TINYINT NOT NULL DEFAULT 0,
  AbrirParentesis TINYINT NOT NULL DEFAULT 0,
  Condicion VARCHAR(50),
  Valor TEXT,
  CerrarParentesis TINYINT NOT NULL DEFAULT 0,
  xmlObjeto LONGTEXT,
  KEY (NumeroBusqueda)
);

-- ---------------------------------------------------------------- views
-- Each receipt with its last movement (highest idmovimiento).
CREATE VIEW recibosultimomovimiento AS
SELECT recibos.*, m.idmovimiento AS idUltimoMovimiento, m.idTipoMovimiento AS idUltimoTipoMovimiento,
       m.idenumasociado AS idUltimoEnumAsociado, m.FechaMovimiento AS FechaUltimoMovimiento,
       m.FechaValor AS FechaValorUltimoMovimiento
FROM recibos
LEFT JOIN movimientosrecibos m ON m.idmovimiento =
  (SELECT MAX(idmovimiento) FROM movimientosrecibos WHERE movimientosrecibos.CodigoRecibo = recibos.CodigoRecibo);

CREATE VIEW fincasmunicipios AS
SELECT fincas.*, municipios.Nombre AS Municipio, municipios.CodigoComarca, comarcas.Nombre AS Comarca,
       municipios.CodigoProvincia, provincias.Nombre AS Provincia
FROM fincas
LEFT JOIN municipios ON municipios.CodigoMunicipio = fincas.CodigoMunicipio
LEFT JOIN comarcas ON comarcas.CodigoComarca = municipios.CodigoComarca
LEFT JOIN provincias ON provincias.CodigoProvincia = municipios.CodigoProvincia;

CREATE VIEW organosmunicipios AS
SELECT miembrosorganos.*, organosdirectivos.Descripcion AS Organo, municipios.Nombre AS Municipio,
       municipios.CodigoComarca, comarcas.Nombre AS Comarca, municipios.CodigoProvincia, provincias.Nombre AS Provincia
FROM miembrosorganos
INNER JOIN organosdirectivos ON organosdirectivos.idorgano = miembrosorganos.idorgano
LEFT JOIN municipios ON municipios.CodigoMunicipio = miembrosorganos.CodigoMunicipio
LEFT JOIN comarcas ON comarcas.CodigoComarca = municipios.CodigoComarca
LEFT JOIN provincias ON provincias.CodigoProvincia = municipios.CodigoProvincia;

-- ================================================================ seed rows
INSERT INTO gruposenumeraciones (grupo, Descripcion, oculto) VALUES
('TIPSOC', 'TIPOS DE SOCIO', 0), ('TIPFRA', 'FRACCIONAMIENTOS DE PAGO', 0), ('FORPAG', 'FORMAS DE PAGO', 0),
('MOVREC', 'MOVIMIENTOS DE RECIBOS', 1), ('TIPHIS', 'TIPOS DE HISTORIAL', 0), ('TIPFIC', 'TIPOS DE FICHERO', 1),
('TIPDI', 'TIPOS DE DOCUMENTO DE IDENTIDAD', 0), ('CAUBAJ', 'CAUSAS DE BAJA', 0), ('TIPIAR', 'INFORMACION A RECIBIR', 0),
('GRUPLA', 'GRUPOS DE PLANTILLAS', 0), ('TIPPLA', 'TIPOS DE PLANTILLA', 0), ('TIPPAR', 'TIPOS DE PARAMETRO DE PLANTILLA', 0),
('TIPAUT', 'TIPOS DE AUTORIZACION', 1), ('YOOE', 'OPERADORES DE BUSQUEDA', 1), ('ORDEN', 'ORDENES DE CARTAS E INFORMES', 0),
('PRESREC', 'PRESENTADORES DE RECIBOS', 0), ('SERR', 'SERIES DE RECIBOS', 0), ('CAUDEV', 'CAUSAS DE DEVOLUCION SEPA', 0),
('CD', 'CAMBIOS DE DATOS CONTROLADOS', 1), ('VAR', 'VALORES VARIOS', 1),
('CENT', 'CAMPOS DE ENTIDADES', 0), ('CFIN', 'CAMPOS DE FINCAS', 0), ('CREC', 'CAMPOS DE RECIBOS', 0);

-- ValorNumerico1 = 1 marks a movement that becomes the receipt's last economic movement.
-- TIPSOC.<X>: the fee without farms is cuotas.SinFincas<X>. TIPPLA: ValorAlfabetico1 = file extension.
-- YOOE and ORDEN: the code uses Descripcion itself ("Y"/"O"; a DataView sort over entidades columns).
INSERT INTO enumeraciones (Codigo, Grupo, Descripcion, oculto, ValorAlfabetico1, ValorNumerico1) VALUES
('TIPSOC.IND', 'TIPSOC', 'INDIVIDUAL', 0, NULL, NULL),
('TIPSOC.SAT', 'TIPSOC', 'SOCIEDAD AGRARIA DE TRANSFORMACION', 0, NULL, NULL),
('TIPSOC.COOP', 'TIPSOC', 'COOPERATIVA', 0, NULL, NULL),
('TIPSOC.CB', 'TIPSOC', 'COMUNIDAD DE BIENES', 0, NULL, NULL),
('TIPSOC.SA', 'TIPSOC', 'SOCIEDAD ANONIMA', 0, NULL, NULL),
('TIPSOC.SL', 'TIPSOC', 'SOCIEDAD LIMITADA', 0, NULL, NULL),
('TIPSOC.OTROS', 'TIPSOC', 'OTRAS ENTIDADES', 0, NULL, NULL),
('TIPSOC.SECTORIAL', 'TIPSOC', 'SOCIO SECTORIAL', 0, NULL, NULL),
('TIPSOC.NOSOCIO', 'TIPSOC', 'NO SOCIO', 0, NULL, NULL),
('TIPFRA.ANUAL', 'TIPFRA', 'ANUAL', 0, NULL, NULL),
('TIPFRA.SEMESTRAL', 'TIPFRA', 'SEMESTRAL', 0, NULL, NULL),
('TIPFRA.TRIMESTRAL', 'TIPFRA', 'TRIMESTRAL', 0, NULL, NULL),
('TIPFRA.MENSUAL', 'TIPFRA', 'MENSUAL', 0, NULL, NULL),
('TIPFRA.FINCAS', 'TIPFRA', 'ANUAL POR FINCA', 0, NULL, NULL),
('FORPAG.DOMICILIACION', 'FORPAG', 'DOMICILIACION BANCARIA', 0, NULL, NULL),
('FORPAG.CD', 'FORPAG', 'COBRO DIRECTO', 0, NULL, NULL),
('MOVREC.GR', 'MOVREC', 'GENERACION DEL RECIBO', 0, NULL, 1),
('MOVREC.EC', 'MOVREC', 'ENVIADO AL COBRO AL BANCO', 0, NULL, 1),
('MOVREC.DEVBAN', 'MOVREC', 'DEVUELTO POR EL BANCO', 0, NULL, 1),
('MOVREC.PASCOB', 'MOVREC', 'PASADO DE NUEVO AL COBRO', 0, NULL, 1),
('MOVREC.PAG', 'MOVREC', 'PAGADO', 0, NULL, 1),
('MOVREC.CDPP', 'MOVREC', 'COBRO DIRECTO PENDIENTE DE PAGO', 0, NULL, 1),
('MOVREC.ANUREC', 'MOVREC', 'ANULACION DEL RECIBO', 0, NULL, 1),
('MOVREC.CRC', 'MOVREC', 'COMUNICACION DEL RECIBO', 0, NULL, 1),
('TIPHIS.ALTA', 'TIPHIS', 'ALTA', 1, NULL, NULL),
('TIPHIS.BAJA', 'TIPHIS', 'BAJA', 1, NULL, NULL),
('TIPHIS.CAMBIODATOS', 'TIPHIS', 'CAMBIO DE DATOS', 1, NULL, NULL),
('TIPHIS.XMLMOD', 'TIPHIS', 'MODIFICACION DE LA FICHA', 1, NULL, NULL),
('TIPHIS.IMP', 'TIPHIS', 'IMPRESION DE DOCUMENTO', 1, NULL, NULL),
('TIPHIS.OBS', 'TIPHIS', 'OBSERVACION', 0, NULL, NULL),
('TIPFIC.SEPA1914', 'TIPFIC', 'FICHERO SEPA 19.14 DE ADEUDOS', 0, NULL, NULL),
('TIPFIC.DEVSEPA1914', 'TIPFIC', 'FICHERO SEPA DE DEVOLUCIONES', 0, NULL, NULL),
('TIPFIC.XMLMOD', 'TIPFIC', 'COPIA DE LA FICHA MODIFICADA', 0, NULL, NULL),
('TIPFIC.CARENT', 'TIPFIC', 'CARTA A ENTIDAD', 0, NULL, NULL),
('TIPDI.DNI', 'TIPDI', 'D.N.I.', 0, NULL, NULL),
('TIPDI.CIF', 'TIPDI', 'C.I.F.', 0, NULL, NULL),
('TIPDI.NIE', 'TIPDI', 'N.I.E.', 0, NULL, NULL),
('TIPDI.SDI', 'TIPDI', 'SIN DOCUMENTO', 0, NULL, NULL),
('CAUBAJ.IMPAGO', 'CAUBAJ', 'IMPAGO DE CUOTAS', 0, NULL, NULL),
('CAUBAJ.VOLUNTARIA', 'CAUBAJ', 'VOLUNTARIA', 0, NULL, NULL),
('CAUBAJ.FALLECIMIENTO', 'CAUBAJ', 'FALLECIMIENTO', 0, NULL, NULL),
('TIPIAR.BOLETIN', 'TIPIAR', 'BOLETIN INFORMATIVO', 0, NULL, NULL),
('TIPIAR.CIRCULARES', 'TIPIAR', 'CIRCULARES', 0, NULL, NULL),
('GRUPLA.ENT', 'GRUPLA', 'CARTAS A ENTIDADES', 0, NULL, NULL),
('GRUPLA.INF', 'GRUPLA', 'INFORMES', 0, NULL, NULL),
('GRUPLA.CRC', 'GRUPLA', 'COMUNICACIONES DE RECIBOS', 0, NULL, NULL),
('TIPPLA.ODT', 'TIPPLA', 'OpenDocument', 0, 'odt', NULL),
('TIPPLA.DOCX', 'TIPPLA', 'Word', 0, 'docx', NULL),
('TIPPAR.TEXTO', 'TIPPAR', 'TEXTO', 0, NULL, NULL),
('TIPPAR.FECHA', 'TIPPAR', 'FECHA', 0, NULL, NULL),
('TIPPAR.NUMERO', 'TIPPAR', 'NUMERO', 0, NULL, NULL),
('TIPAUT.USUARIO', 'TIPAUT', 'USUARIO', 0, NULL, NULL),
('TIPAUT.GRUPO', 'TIPAUT', 'GRUPO', 0, NULL, NULL),
('YOOE.Y', 'YOOE', 'Y', 0, NULL, NULL),
('YOOE.O', 'YOOE', 'O', 0, NULL, NULL),
('ORDEN.RAZONSOCIAL', 'ORDEN', 'RazonSocial', 0, NULL, NULL),
('ORDEN.NUMEROSOCIO', 'ORDEN', 'NumeroSocio', 0, NULL, NULL),
('ORDEN.CODIGOPOSTAL', 'ORDEN', 'CodigoPostal, RazonSocial', 0, NULL, NULL),
('SERR.CU', 'SERR', 'CUOTAS ORDINARIAS', 0, NULL, NULL),
('CAUDEV.AC01', 'CAUDEV', 'NUMERO DE CUENTA INCORRECTO', 0, NULL, NULL),
('CAUDEV.AC04', 'CAUDEV', 'CUENTA CANCELADA', 0, NULL, NULL),
('CAUDEV.AC06', 'CAUDEV', 'CUENTA BLOQUEADA', 0, NULL, NULL),
('CAUDEV.AG01', 'CAUDEV', 'OPERACION NO PERMITIDA EN LA CUENTA', 0, NULL, NULL),
('CAUDEV.AM04', 'CAUDEV', 'SALDO INSUFICIENTE', 0, NULL, NULL),
('CAUDEV.MD01', 'CAUDEV', 'SIN MANDATO', 0, NULL, NULL),
('CAUDEV.MD06', 'CAUDEV', 'DEVOLUCION A PETICION DEL DEUDOR', 0, NULL, NULL),
('CAUDEV.MS02', 'CAUDEV', 'MOTIVO NO INDICADO POR EL CLIENTE', 0, NULL, NULL),
('CAUDEV.MS03', 'CAUDEV', 'MOTIVO NO INDICADO POR EL BANCO', 0, NULL, NULL),
('VAR.NUMMOVSMS', 'VAR', 'REMITENTE DE LOS SMS', 0, '600000000', NULL),
('CENT.CodigoEntidad', 'CENT', 'Codigo de entidad', 0, NULL, NULL),
('CENT.NumeroSocio', 'CENT', 'Numero de socio', 0, NULL, NULL),
('CENT.RazonSocial', 'CENT', 'Nombre o razon social', 0, NULL, NULL),
('CENT.DocumentoIdentidad', 'CENT', 'Documento de identidad', 0, NULL, NULL),
('CENT.Direccion', 'CENT', 'Direccion', 0, NULL, NULL),
('CENT.CodigoPostal', 'CENT', 'Codigo postal', 0, NULL, NULL),
('CENT.Poblacion', 'CENT', 'Poblacion', 0, NULL, NULL),
('CENT.Provincia', 'CENT', 'Provincia', 0, NULL, NULL),
('CENT.TlfMovil', 'CENT', 'Telefono movil', 0, NULL, NULL),
('CENT.email1', 'CENT', 'Correo electronico', 0, NULL, NULL),
('CFIN.NombreFinca', 'CFIN', 'Nombre de la finca', 0, NULL, NULL),
('CFIN.Municipio', 'CFIN', 'Municipio', 0, NULL, NULL),
('CFIN.TotalHas', 'CFIN', 'Total hectareas', 0, NULL, NULL),
('CREC.CodigoRecibo', 'CREC', 'Numero de recibo', 0, NULL, NULL),
('CREC.Concepto', 'CREC', 'Concepto', 0, NULL, NULL),
('CREC.FechaEmision', 'CREC', 'Fecha de emision', 0, NULL, NULL),
('CREC.Importe', 'CREC', 'Importe', 0, NULL, NULL),
('CREC.FechaPago', 'CREC', 'Fecha de pago', 0, NULL, NULL);

-- Columns of entidades whose changes are written to the member's history (frmSocios).
INSERT INTO enumeraciones (Codigo, Grupo, Descripcion, oculto, ValorAlfabeticoLargo) VALUES
('CD.ENTIDADES', 'CD', 'CAMPOS DE ENTIDADES CON HISTORIAL DE CAMBIOS', 0,
 'RazonSocial,DocumentoIdentidad,Tratamiento,NombreRepresentante,ApellidosRepresentante,DocumentoIdentidadRepresentante,Direccion,CodigoPostal,Poblacion,Provincia,Nacion,TlfFijo,TlfMovil,OtroTlf,email1,email2,idFormaPago,idFraccionamientoPago,PrefijoIBAN,CodigoBanco,CodigoOficinaBanco,DigitoControlCuenta,CuentaBancaria,TitularCuentaBancaria');

-- Presenter/creditor of the SEPA file: ValorAlfabetico1 NIF, ValorAlfabetico2 credit account (24-char
-- IBAN), ValorAlfabetico3 name, ValorAlfabeticoLargo address as CPO:|DIR:|MUN:|PRO: tags.
INSERT INTO enumeraciones (Codigo, Grupo, Descripcion, oculto, ValorAlfabetico1, ValorAlfabetico2, ValorAlfabetico3, ValorAlfabeticoLargo) VALUES
('PRESREC.ASOC', 'PRESREC', 'ASOCIACION', 0, 'G41234568', 'ES9121000418450200051332', 'ASOCIACION AGRARIA DE EJEMPLO',
 'CPO:41001|DIR:AVENIDA DE EJEMPLO 1|MUN:SEVILLA|PRO:SEVILLA');

INSERT INTO constantesl (COD, VAN) VALUES ('K.SOC', 0), ('K.ENT', 0), ('K.BUS', 0);

INSERT INTO condiciones (descripcion) VALUES
('FECHA ALTA'), ('BAJAS'), ('DOMICILIOS'), ('FINCAS'), ('RECIBOS'), ('ORGANOS DIRECTIVOS'),
('TIPOS INFORMACION'), ('MIEMBROS DE'), ('FORMA RECEPCION'), ('EXPRESION LIBRE');

INSERT INTO provincias (CodigoProvincia, Nombre) VALUES ('41', 'SEVILLA'), ('21', 'HUELVA'), ('14', 'CORDOBA');
INSERT INTO comarcas (CodigoComarca, Nombre, CodigoProvincia) VALUES
('4101', 'AREA METROPOLITANA DE SEVILLA', '41'), ('4102', 'CAMPIÑA DE CARMONA', '41'), ('4103', 'BAJO GUADALQUIVIR', '41'),
('2101', 'CONDADO DE HUELVA', '21');
INSERT INTO municipios (CodigoMunicipio, Nombre, CodigoComarca, CodigoProvincia) VALUES
('41091', 'SEVILLA', '4101', '41'), ('41004', 'ALCALA DE GUADAIRA', '4101', '41'), ('41038', 'DOS HERMANAS', '4101', '41'),
('41024', 'CARMONA', '4102', '41'), ('41095', 'UTRERA', '4103', '41'), ('21041', 'HUELVA', NULL, '21'),
('14021', 'CORDOBA', NULL, '14');
INSERT INTO codigospostales (CodigoMunicipio, CodigoPostal) VALUES
('41091', '41001'), ('41091', '41002'), ('41091', '41003'), ('41004', '41500'), ('41038', '41700'), ('41038', '41701'),
('41024', '41410'), ('41095', '41710'), ('21041', '21001'), ('21041', '21002'), ('14021', '14001');

INSERT INTO bancos (Codigo, Nombre, BIC, Obsoleto) VALUES
('2100', 'CAIXABANK', 'CAIXESBBXXX', 0), ('0049', 'BANCO SANTANDER', 'BSCHESMMXXX', 0), ('0182', 'BBVA', 'BBVAESMMXXX', 0),
('0081', 'BANCO SABADELL', 'BSABESBBXXX', 0), ('3187', 'CAJA RURAL DEL SUR', 'BCOEESMM187', 0),
('0030', 'BANESTO', 'ESPCESMMXXX', 1);

INSERT INTO organosdirectivos (Descripcion, FechaAlta) VALUES ('JUNTA DIRECTIVA', '2020-01-01');

INSERT INTO cuotas (Periodo, idSerie, Concepto, FechaInicioPeriodo, FechaFinPeriodo, ContadorRecibos, Finalizado,
  ExtensivoRegadio, Frutal, OlivarRegadio, ExtensivoSecano, OlivarSecano, Dehesa, Minimo,
  SinFincasInd, SinFincasSAT, SinFincasCoop, SinFincasCB, SinFincasSA, SinFincasSL, SinFincasOtros)
SELECT 2026, idenumeracion, 'CUOTA 2026', '2026-01-01', '2026-12-31 23:59:59', 0, 0,
  3.00, 4.50, 3.50, 1.50, 2.00, 0.50, 60.00, 60.00, 120.00, 150.00, 90.00, 150.00, 120.00, 60.00
FROM enumeraciones WHERE Codigo = 'SERR.CU';

INSERT INTO cuentascorreo (Codigo, ServidorSMTP, Remitente, CuentaCorreo, Password, `SSL`, Puerto, Oculto) VALUES
('GENERAL', '127.0.0.1', 'socios@asociacion.example', 'socios@asociacion.example', '', 0, 25, 0);

-- Permission codes the plug-in checks (AP.RECIBOS is for the receipt screen frmRecibos).
INSERT INTO permisos (CodigoPermiso, Descripcion) VALUES
('AP.SOCIOS', 'SOCIOS Y ENTIDADES'), ('AP.BAJASOCIOS', 'BAJA DE SOCIOS Y ENUMERACIONES'), ('AP.BANCOS', 'BANCOS'),
('AP.COMUNICACIONESRECIBOS', 'COMUNICACIONES DE RECIBOS'), ('AP.CUENTASCORREO', 'CUENTAS DE CORREO'),
('AP.CUOTAS', 'CUOTAS'), ('AP.DEVOLUCIONRECIBOS', 'DEVOLUCION DE RECIBOS'), ('AP.ENVIOABANCORECIBOS', 'ENVIO DE RECIBOS AL BANCO'),
('AP.GENERACIONRECIBOSORDINARIOS', 'GENERACION DE RECIBOS'), ('AP.GRUPOSUSUARIOS', 'GRUPOS DE USUARIOS'),
('AP.MUNICIPIOS', 'MUNICIPIOS'), ('AP.ORGANOSDIRECTIVOS', 'ORGANOS DIRECTIVOS'), ('AP.PERMISOS', 'PERMISOS'),
('AP.PLANTILLAS', 'PLANTILLAS'), ('AP.SELECENTIDADES', 'COMUNICACIONES E INFORMES'), ('AP.USUARIOS', 'USUARIOS'),
('AP.RECIBOS', 'RECIBOS'),
('VAR.CAMBIONUMSOC', 'CAMBIAR EL NUMERO DE SOCIO'), ('VAR.CARTAS', 'GENERAR CARTAS'), ('VAR.ENVIAREMAIL', 'ENVIAR CORREOS'),
('VAR.ENVIOSMS', 'ENVIAR SMS'), ('VAR.EXPORTAREXCEL', 'EXPORTAR A EXCEL'), ('VAR.HISTORICOAUTOMATICOS', 'VER FICHEROS DEL HISTORIAL'),
('VAR.LISTADOSEINFORMES', 'LISTADOS E INFORMES'), ('VAR.PASARALCOBRO', 'PASAR RECIBOS AL COBRO'),
('VAR.PONPAGREC', 'MARCAR RECIBOS PAGADOS O PENDIENTES');

INSERT INTO gruposusuarios (idGrupo, Descripcion, idGrupoMenu) VALUES (1, 'ADMINISTRADORES', 1);

-- User admin, password admin (SHA1Passwd = SHA-1 hex of 'SALT_PLACEHOLDER.' + password, as frmUsuarios stores it).
INSERT INTO usuarios (idUsuarios, Usuario, Nombre, email, SHA1Passwd, idGrupo, idGrupoBD, idCuenta) VALUES
(1, 'admin', 'ADMINISTRADOR', 'admin@asociacion.example', SHA1('SALT_PLACEHOLDER.admin'), 1, 2, 1);

INSERT INTO autorizaciones (CodigoPermiso, Tipo, idUsuarioOGrupo, PermitirConsultas, PermitirModificaciones,
  PermitirNuevos, PermitirEliminaciones, OtrosPermisos)
SELECT CodigoPermiso, 'GRUPO', 1, 1, 1, 1, 1, 1 FROM permisos;

-- ================================================================ receipts (frmGeneracionRecibosOrdinarios ... ReciboaOdt)
-- The "Recibo" template ReciboaOdt fills: an ODT whose fields «Campo» are columns of the receipt and its member.
INSERT INTO plantillas (Codigo, Descripcion, idTipo, Plantilla)
SELECT 'RECIBO', 'Recibo', idenumeracion, 0x504B0304140000000000000021005EC6320C2700000027000000080000006D696D65747970656170706C69636174696F6E2F766E642E6F617369732E6F70656E646F63756D656E742E74657874504B0304140000000800370C8F5DA0F90AA2B20000006A010000150000004D4554412D494E462F6D616E69666573742E786D6C8D50CD0AC2300CBEFB1423F7ADEA498A9D379F401FA0749916DAB4ACD9D8DEDE6EA04E44F0968F7C7FC9F1347A570CD8251B48C1AEDA4281644263E9A6E07A39970738D59BA3D7645B4C2C9F439175945E5041DF910C3AD924497B4C928D0C11A909A6F7482C3FF972497AA155813DD4EFB4D63A2CB3BA9BDEDCB677AE8C9AEF0AC4CAC2636375C95344053A46678DE66C29066AAAA557B5AE53318E0CE2FF281388675D3EE347E8EC28E67576155FFFAA1F504B0304140000000800370C8F5DA49CF48B1A0100002D0200000B000000636F6E74656E742E786D6C8D914B6AC3301086F73D85D0AA85A66EBB2AC276A0AE035E059CE6008E344904B646D87270CF942378A793557ED62514BAD13CF47F9A87FC7553E4E40265255105F4E5E99912501C8554A780EE3F37AB37BA0EEF7C3C1E25072690D70528B3E2A88CB3C4D1AA62C36D40EB5231CC2A593195155031C3196A5013C5966AD6D71A32061AF35FBAD30EECF8CEA2F9571A4E9D1E507CCD41C7B8217AF44C7A83B5C9A582550E17C81D4BC3348E92F72DB1D7C84D7FC214B83CA06D7D6FC0265E873BE4129913A6BBAD6DC9BDBD7E8C2D6222DC2945266CFB3082FA078C5071D0A667277F2EB0D02585C6D240271B5D5726DEA7B7CAB8D120A440F7674E3C45B1B2ED23C95C6603FC9CC585EC16F4AB92B7DCCC1C0D4BF3FEF8ECF01B504B01021403140000000000000021005EC6320C27000000270000000800000000000000000000008001000000006D696D6574797065504B01021403140000000800370C8F5DA0F90AA2B20000006A01000015000000000000000000000080014D0000004D4554412D494E462F6D616E69666573742E786D6C504B01021403140000000800370C8F5DA49CF48B1A0100002D0200000B0000000000000000000000800132010000636F6E74656E742E786D6C504B05060000000003000300B2000000750200000000
FROM enumeraciones WHERE Codigo = 'TIPPLA.ODT';
