-- Test data of the receipts jobs, on top of socios.sql: a company paying by quarters with its first
-- quarter generated, a member paying by farm in cash with a receipt still unpaid, a member who joined
-- in April 2026 paying by halves, and a second unpaid receipt of E-000002.
SET @dom = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='FORPAG.DOMICILIACION');
SET @cd = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='FORPAG.CD');
SET @gr = (SELECT idenumeracion FROM enumeraciones WHERE Codigo='MOVREC.GR');
INSERT INTO entidades (CodigoEntidad, NumeroSocio, idTipoSocio, DocumentoIdentidad, RazonSocial, FechaAlta, idFormaPago, idFraccionamientoPago,
  PrefijoIBAN, CodigoBanco, CodigoOficinaBanco, DigitoControlCuenta, CuentaBancaria, TitularCuentaBancaria, FechaMandato)
SELECT 'E-000004', '000004', (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPSOC.SAT'), 'F41000001', 'SAT LOS LLANOS', '2022-01-10',
  @dom, (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPFRA.TRIMESTRAL'), 'ES91', '2100', '0418', '45', '0200051332', 'SAT LOS LLANOS', '2022-01-10'
UNION ALL SELECT 'E-000005', '000005', (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPSOC.IND'), '22222222J', 'MARTIN DIAZ LUIS', '2018-06-01',
  @cd, (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPFRA.FINCAS'), '', '', '', '', '', '', NULL
UNION ALL SELECT 'E-000006', '000006', (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPSOC.IND'), '33333333P', 'LOPEZ VEGA MARIA', '2026-04-01',
  @dom, (SELECT idenumeracion FROM enumeraciones WHERE Codigo='TIPFRA.SEMESTRAL'), 'ES79', '2100', '0813', '61', '0123456789', 'LOPEZ VEGA MARIA', '2026-04-01';
INSERT INTO fincas (CodigoEntidad, NombreFinca, CodigoMunicipio, HasFrutal, HasDehesa, TotalHas) VALUES
('E-000005', 'CORTIJO ALTO', '41095', 20, 0, 20), ('E-000005', 'HUERTA BAJA', '41095', 0, 4, 4);
INSERT INTO recibos (CodigoRecibo, CodigoEntidad, DocumentoIdentidad, RazonSocial, ConceptoAbreviado, Concepto, FechaEmision, Periodo,
  Importe, idFormaPago, MesInicial, MesFinal, idUltimoMovimientoEconomico, FechaUltimoMovimientoEconomico) VALUES
('CU26-000004', 'E-000005', '22222222J', 'MARTIN DIAZ LUIS', 'CUOTA 2026', 'CUOTA 2026', '2026-03-01', 2026, 25.00, @cd, 1, 12, @gr, '2026-03-01'),
('CU26-000005', 'E-000004', 'F41000001', 'SAT LOS LLANOS', 'CUOTA 2026 1º Trimestre', 'CUOTA 2026 1º Trimestre', '2026-03-01', 2026, 30.00, @dom, 1, 3, @gr, '2026-03-01'),
('CU26-000006', 'E-000002', '87654321X', 'PEREZ RUIZ ANA', 'DERRAMA 2026', 'DERRAMA 2026', '2026-03-01', 2026, 20.00, @dom, 1, 12, @gr, '2026-03-01');
INSERT INTO movimientosrecibos (CodigoRecibo, idTipoMovimiento, Detalles, FechaMovimiento, FechaValor, idUsuario) VALUES
('CU26-000004', @gr, 'GENERADO', NOW() - INTERVAL 30 DAY, NOW() - INTERVAL 30 DAY, 1),
('CU26-000005', @gr, 'GENERADO', '2026-03-01', '2026-03-01', 1), ('CU26-000006', @gr, 'GENERADO', '2026-03-01', '2026-03-01', 1);
UPDATE cuotas SET ContadorRecibos=6 WHERE Periodo=2026;
