-- Test data: the rows that only outside programs write (a first user of each group, old patients,
-- the log). Load it into alrovik_sistema2 to try the site by hand: user admin, password clave.
INSERT INTO usuarios VALUES
  ('11111111-1', 'Ana Pérez', 'ana@example.com', 'admin', 'clave', '', 'Admin'),
  ('22222222-2', 'Berta Soto', 'berta@example.com', 'secretaria', 'clave', '', 'Secretaria');
INSERT INTO paciente_antiguo VALUES
  ('5555555-5', 'Carlos', 'Rojas'),
  ('6666666-6', 'Cristóbal', 'Díaz');
INSERT INTO bitacora VALUES
  ('admin', 'alta paciente', '12/01/2026', '10:00'),
  ('admin', 'baja paciente', '12/01/2026', '11:00'),
  ('secretaria', 'alta profesional', '12/02/2026', '09:00');
