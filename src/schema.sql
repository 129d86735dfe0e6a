-- The program's tables (shared/DATA.md), in their plainest working form.
CREATE DATABASE IF NOT EXISTS Productos CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS Proveedores CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `Configuración` CHARACTER SET utf8mb4;

CREATE TABLE IF NOT EXISTS Productos.Productos (
  codigo BIGINT NOT NULL PRIMARY KEY,
  codigoBarra VARCHAR(50), nombre VARCHAR(200),
  precioCompra DOUBLE, precioSinIva DOUBLE, impuesto DOUBLE,
  observaciones TEXT,
  idProveedor INT, idFamilia INT, idSubSeccion INT,
  unidades DOUBLE, stockMinimo DOUBLE,
  activo TINYINT(1) DEFAULT 1, elaborado TINYINT(1) DEFAULT 0,
  pasillo VARCHAR(20), fila VARCHAR(20), columna VARCHAR(20), nserie VARCHAR(50),
  masa TINYINT DEFAULT 0,
  color VARCHAR(20), imagen VARCHAR(255),
  idCliente INT DEFAULT 0, tienda INT DEFAULT 0, tipo VARCHAR(50)
);
CREATE TABLE IF NOT EXISTS Productos.Productos_aux (codigo BIGINT NOT NULL);
CREATE TABLE IF NOT EXISTS Productos.Productos_Proveedores (codigo BIGINT NOT NULL, codProveedor INT NOT NULL, coste DOUBLE);
CREATE TABLE IF NOT EXISTS Productos.Articulos_CodigosBarras (NUEVOCODIGO VARCHAR(50) NOT NULL, FECHA VARCHAR(40), COD BIGINT NOT NULL);
CREATE TABLE IF NOT EXISTS Productos.Secciones (codigo INT AUTO_INCREMENT PRIMARY KEY, descripcion VARCHAR(100), idCliente INT DEFAULT 0, tienda INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS Productos.SubSecciones (codigo INT AUTO_INCREMENT PRIMARY KEY, descripcion VARCHAR(100), codSeccion INT);
CREATE TABLE IF NOT EXISTS Productos.Grupos (Grupo INT);
CREATE TABLE IF NOT EXISTS Productos.cambioPrecios (idProducto BIGINT NOT NULL PRIMARY KEY, tipoProduto VARCHAR(50), codImpuesto VARCHAR(20), codCabys VARCHAR(20), codTarifaImpuesto VARCHAR(20));
CREATE TABLE IF NOT EXISTS Productos.configuracion (tipoVerifactu CHAR(1), consentimientoVerifactu TINYINT(1) DEFAULT 0);
CREATE TABLE IF NOT EXISTS Productos.Componentes (IdArticulo BIGINT NOT NULL, CodComponente BIGINT NOT NULL, Fecha VARCHAR(40), CantidadComponente DOUBLE);
CREATE TABLE IF NOT EXISTS Proveedores.Proveedores (Codigo INT AUTO_INCREMENT PRIMARY KEY, Nombre VARCHAR(100), Cuenta INT DEFAULT 0, IdTienda INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS `Configuración`.CentralReservas (Estado TINYINT(1));

CREATE USER IF NOT EXISTS 'productos'@'localhost' IDENTIFIED BY 'productos';
CREATE USER IF NOT EXISTS 'productos'@'127.0.0.1' IDENTIFIED BY 'productos';
GRANT ALL ON Productos.* TO 'productos'@'localhost', 'productos'@'127.0.0.1';
GRANT ALL ON Proveedores.* TO 'productos'@'localhost', 'productos'@'127.0.0.1';
GRANT ALL ON `Configuración`.* TO 'productos'@'localhost', 'productos'@'127.0.0.1';
