-- Test data of the communications jobs, on top of socios.sql and recibos.sql: phones and ways of
-- receiving, an information type, a member of a cooperative and a member of the governing body.
UPDATE entidades SET TlfMovil='600111222', ComPorEmail=1, ComPorSMS=1 WHERE CodigoEntidad='E-000001';
UPDATE entidades SET TlfFijo='954000000', ComPorCorreoOrdinario=1 WHERE CodigoEntidad='E-000002';
INSERT INTO informacionarecibir (CodigoEntidad, idTipoInformacion) SELECT 'E-000002', idenumeracion FROM enumeraciones WHERE Codigo='TIPIAR.CIRCULARES';
INSERT INTO entidadesrelacionadas (CodigoEntidadPadre, CodigoEntidadHija) VALUES ('E-000004', 'E-000001');
INSERT INTO miembrosorganos (idorgano, CodigoEntidad, CodigoMunicipio) VALUES (1, 'E-000002', '41024');
