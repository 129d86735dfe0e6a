-- Tables that only the stand-ins use (stubs/): the employee restrictions and the incidents log.
CREATE TABLE IF NOT EXISTS Productos.RestriccionesEmpleado (
  idEmpleado BIGINT NOT NULL,
  formulario VARCHAR(100) NOT NULL,
  modulo VARCHAR(100) NOT NULL DEFAULT '',
  control VARCHAR(100) NOT NULL
);
CREATE TABLE IF NOT EXISTS Productos.Incidencias (
  id INT AUTO_INCREMENT PRIMARY KEY,
  modulo VARCHAR(100), dato1 VARCHAR(100), dato2 VARCHAR(100), dato3 VARCHAR(100),
  formulario VARCHAR(100), idEmpleado BIGINT, descripcion TEXT, fecha DATETIME
);
