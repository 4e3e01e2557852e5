-- Test data: two members with farms and bank accounts, one former member, and three receipts of
-- 2026: one sent to the bank, one returned by the bank, one of the former member pending.
SET @ind = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPSOC.IND');
SET @dni = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPDI.DNI');
SET @dom = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='FORPAG.DOMICILIACION');
SET @anual = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPFRA.ANUAL');
SET @ec = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='MOVREC.EC');
SET @dev = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='MOVREC.DEVBAN');
SET @gr = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='MOVREC.GR');
INSERT INTO entidades (CodigoEntidad, NumeroSocio, idTipoSocio, idTipoDocumentoIdentidad, DocumentoIdentidad, RazonSocial, FechaAlta,
  Direccion, CodigoPostal, Poblacion, CodigoMunicipio, Provincia, Nacion, email1, idFormaPago, idFraccionamientoPago,
  PrefijoIBAN, CodigoBanco, CodigoOficinaBanco, DigitoControlCuenta, CuentaBancaria, TitularCuentaBancaria, FechaMandato) VALUES
('E-000001', '000001', @ind, @dni, '12345678Z', 'GARCIA LOPEZ JUAN', '2020-03-01', 'CALLE REAL 1', '41001', 'SEVILLA', '41091', 'SEVILLA', 'ESPAÑA',
  'juan@example.com', @dom, @anual, 'ES91', '2100', '0418', '45', '0200051332', 'GARCIA LOPEZ JUAN', '2020-03-01'),
('E-000002', '000002', @ind, @dni, '87654321X', 'PEREZ RUIZ ANA', '2021-05-10', 'PLAZA MAYOR 3', '41410', 'CARMONA', '41024', 'SEVILLA', 'ESPAÑA',
  '', @dom, @anual, 'ES79', '2100', '0813', '61', '0123456789', 'PEREZ RUIZ ANA', '2021-05-10'),
('E-000003', '000003', @ind, @dni, '11111111H', 'SANCHEZ GIL PEDRO', '2019-01-15', 'CALLE ANCHA 7', '41700', 'DOS HERMANAS', '41038', 'SEVILLA', 'ESPAÑA',
  '', @dom, @anual, 'ES79', '2100', '0813', '61', '0123456789', 'SANCHEZ GIL PEDRO', '2019-01-15');
UPDATE entidades SET FechaBaja='2025-12-31', idCausaBaja=(SELECT idenumeracion FROM enumeraciones WHERE Codigo='CAUBAJ.VOLUNTARIA') WHERE CodigoEntidad='E-000003';
UPDATE constantesl SET VAN=3 WHERE COD IN ('K.SOC', 'K.ENT');
INSERT INTO fincas (CodigoEntidad, NombreFinca, CodigoMunicipio, HasFrutal, HasDehesa, TotalHas) VALUES
('E-000001', 'EL OLIVAR', '41091', 10, 2, 12), ('E-000002', 'LA VEGA', '41024', 5, 0, 5);
INSERT INTO recibos (CodigoRecibo, CodigoEntidad, DocumentoIdentidad, RazonSocial, ConceptoAbreviado, Concepto, FechaEmision, Periodo,
  Importe, idFormaPago, MesInicial, MesFinal, idSerie, idUltimoMovimientoEconomico, FechaUltimoMovimientoEconomico) VALUES
('CU26-000001', 'E-000001', '12345678Z', 'GARCIA LOPEZ JUAN', 'CUOTA 2026', 'CUOTA 2026', '2026-02-01', 2026, 48.00, @dom, 1, 12, NULL, @ec, '2026-02-05'),
('CU26-000002', 'E-000002', '87654321X', 'PEREZ RUIZ ANA', 'CUOTA 2026', 'CUOTA 2026', '2026-02-01', 2026, 60.00, @dom, 1, 12, NULL, @dev, '2026-02-20'),
('CU26-000003', 'E-000003', '11111111H', 'SANCHEZ GIL PEDRO', 'CUOTA 2026', 'CUOTA 2026', '2026-02-01', 2026, 60.00, @dom, 1, 12, NULL, @dev, '2026-02-20');
INSERT INTO movimientosrecibos (CodigoRecibo, idTipoMovimiento, Detalles, FechaMovimiento, FechaValor, idUsuario) VALUES
('CU26-000001', @gr, 'GENERADO', '2026-02-01', '2026-02-01', 1), ('CU26-000001', @ec, 'ENVIADO', '2026-02-05', '2026-02-05', 1),
('CU26-000002', @gr, 'GENERADO', '2026-02-01', '2026-02-01', 1), ('CU26-000002', @ec, 'ENVIADO', '2026-02-05', '2026-02-05', 1),
('CU26-000002', @dev, 'DEVUELTO', '2026-02-20', '2026-02-20', 1),
('CU26-000003', @gr, 'GENERADO', '2026-02-01', '2026-02-01', 1), ('CU26-000003', @ec, 'ENVIADO', '2026-02-05', '2026-02-05', 1),
('CU26-000003', @dev, 'DEVUELTO', '2026-02-20', '2026-02-20', 1);
UPDATE cuotas SET ContadorRecibos=3 WHERE Periodo=2026;
