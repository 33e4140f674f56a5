-- Sample rows of mosca2.sdf for the SQL Server CE stand-in (run after src/Datos/mosca2.sql).
INSERT INTO SEG_USUARIO VALUES ('INSPECTOR', 'MOSCA2026');
INSERT INTO PATRON_PRODUCTORES VALUES
  ('001', '10001', 'N', 'QUISPE MAMANI', 'MAMANI', 'JUAN', '12345678', '', '', 'AV. LOS OLIVOS 123', '987654321', '', '', '', '', '', '', '2020-03-01 00:00:00', '0'),
  ('001', '10002', 'J', 'TORRES', 'DIAZ', 'ANA', '', 'AGRICOLA SAN JOSE SAC', '20123456789', 'CALLE LAS VIÑAS 8', '', '', '', '', '', '', '', '2020-03-01 00:00:00', '0'),
  ('001', '90001', 'N', 'PEREZ LOPEZ', 'LOPEZ', 'MARIA', '87654321', '', '', 'JR. LIMA 45', '', '', '', '', '', '', '', '2026-02-01 00:00:00', '1'),
  ('001', '90002', 'N', 'RAMOS', '', 'LUIS', '11223344', '', '', 'CALLE REAL 9', '', '', '', '', '', '', '', '2026-02-02 00:00:00', '1');
INSERT INTO PREDIOS VALUES ('P0001', '10001', 'FUNDO EL SOL', 5.5), ('P0002', '10001', 'FUNDO LA LUNA', 3), ('P0003', '90002', 'CHACRA RAMOS', 1.2);
