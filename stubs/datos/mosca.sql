-- Sample rows of mosca.sdf for the SQL Server CE stand-in (run after src/Datos/mosca.sql).
INSERT INTO SEDES_INEI VALUES ('001', 'SEDE LIMA CALLAO', 'LIMA'), ('002', 'SEDE ICA', 'ICA');
INSERT INTO VALLE VALUES ('001', '01', 'RIMAC'), ('001', '02', 'LURIN'), ('002', '01', 'ICA');
INSERT INTO VALLE_SECTOR VALUES ('001', '01', '01', 'CARAPONGO'), ('001', '01', '02', 'HUACHIPA'), ('001', '02', '01', 'PACHACAMAC'),
  ('002', '01', '01', 'SANTIAGO');
INSERT INTO SUBSECTOR VALUES ('001', '01', '01', '01', 'ALTO'), ('001', '01', '01', '02', 'BAJO'), ('001', '01', '02', '01', 'CENTRO'),
  ('001', '02', '01', '01', 'NORTE'), ('002', '01', '01', '01', 'SUR');
INSERT INTO RUTAS_TRAMPAS VALUES ('0010101001', '001', '01', '01', '', 'ROT', '0'), ('0010101002', '001', '01', '01', '', 'ROT', '0'),
  ('0010102001', '001', '01', '02', '', 'ROT', '0'), ('0010201001', '001', '02', '01', '', 'ROT', '0'), ('0020101001', '002', '01', '01', '', 'ROT', '0');
INSERT INTO TIPO_TRAMPA VALUES ('01', 'JACKSON'), ('02', 'MCPHAIL'), ('03', 'STEINER');
INSERT INTO REGISTRO_DE_TRAMPAS VALUES
  ('00101010100101', '001', '01', '01', '01', '0010101001', '01', '2026-01-10 08:00:00', '0'),
  ('00101010100202', '001', '01', '01', '01', '0010101001', '02', '2026-01-10 08:00:00', '0'),
  ('00101010100301', '001', '01', '01', '01', '0010101001', '01', '2026-02-03 09:30:00', '1'),
  ('00101010200101', '001', '01', '01', '02', '0010101002', '01', '2026-01-10 08:00:00', '0'),
  ('00101020100101', '001', '01', '02', '01', '0010102001', '01', '2026-01-10 08:00:00', '0'),
  ('00102010100101', '001', '02', '01', '01', '0010201001', '01', '2026-01-10 08:00:00', '0'),
  ('00201010100101', '002', '01', '01', '01', '0020101001', '01', '2026-01-10 08:00:00', '0');
-- Weeks 1 to 53 of 2026 and 2027: seven days from 1 January on, the last one cut at 31 December.
WITH RECURSIVE n(i) AS (SELECT 0 UNION ALL SELECT i + 1 FROM n WHERE i < 105)
INSERT INTO semanas_deteccion
  SELECT 2026 + i / 53, i % 53 + 1, datetime((2026 + i / 53) || '-01-01', '+' || (7 * (i % 53)) || ' days'),
    min(datetime((2026 + i / 53) || '-01-01', '+' || (7 * (i % 53) + 6) || ' days'), datetime((2026 + i / 53) || '-12-31'))
  FROM n;
INSERT INTO ESTADO_TRAMPA VALUES ('01', 'OPERATIVA'), ('02', 'SECA'), ('03', 'PERDIDA'), ('04', 'ROTA');
INSERT INTO REGISTRO_OFICIAL_TRAMPEO VALUES ('0010101001', '2026', 2, '00101010100101', '01', 3, '2026-01-12 09:00:00');
INSERT INTO HOSPEDERO VALUES ('01', 'MANGO'), ('02', 'PALTA'), ('03', 'NARANJA'), ('04', 'CIRUELO');
INSERT INTO REGISTRO_OFICIAL_MUESTREO VALUES ('0010101001', '2026', 2, '00101010100202', 1, '01', 12, '2026-01-12 09:10:00');
INSERT INTO CVE_VEHICULOS VALUES (1, 'ABC-123', 'CAMIONETA 4X4'), (2, 'XYZ-789', 'MOTOCICLETA');
INSERT INTO CULTIVOS VALUES ('01', 'MANGO'), ('02', 'PALTA'), ('03', 'UVA'), ('04', 'CITRICOS');
INSERT INTO DETALLE_PREDIO VALUES ('001', '10001', 'P0001', 1, '01', 2.5, '0'), ('001', '10001', 'P0001', 2, '02', 1.5, '1');
