-- BDASYSAC in MariaDB's dialect (server sql_mode includes MSSQL: [names] work, "x" is a name, || joins text).
-- Loaded by database/start.sh into a freshly created database. Columns are the names the program uses.

-- GETDATE() and LEN(s), which T-SQL has built in.
CREATE FUNCTION GETDATE() RETURNS DATETIME NOT DETERMINISTIC NO SQL RETURN NOW();
CREATE FUNCTION LEN(s LONGTEXT) RETURNS INT DETERMINISTIC NO SQL RETURN CHAR_LENGTH(RTRIM(s));

-- Stores and warehouses. loc_id is read into a Byte by some screens, so it stays within 0-255.
CREATE TABLE Locales (
  loc_id INT NOT NULL PRIMARY KEY,
  Loc_Nombre VARCHAR(100) NOT NULL UNIQUE,
  loc_TipoArea VARCHAR(30) NOT NULL DEFAULT '',   -- 'Almacen' for warehouses
  loc_estado VARCHAR(20) NOT NULL DEFAULT 'Activo',
  loc_codestab VARCHAR(10) NOT NULL DEFAULT '0000' -- SUNAT establishment code
);

-- Terminals and document series: the login looks up the terminal named in Config.txt;
-- the start screen lists serie_printer/serie_numero per serie_doc_id; the delivery note reads Nro by TipoDoc.
CREATE TABLE Series (
  serie_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  terminal VARCHAR(30) NOT NULL DEFAULT '',
  serie_doc_id INT NULL,
  serie_printer VARCHAR(100) NULL,
  serie_numero INT NULL,
  TipoDoc VARCHAR(50) NULL,
  Nro VARCHAR(20) NULL
);

-- Employees (also the drivers of the delivery notes: emp_licencia).
CREATE TABLE T_EMPLEADOS (
  emp_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  emp_tipodoc_id TINYINT UNSIGNED NULL,
  emp_nrodoc VARCHAR(15) NULL,
  emp_nombres VARCHAR(60) NOT NULL DEFAULT '',
  emp_appaterno VARCHAR(40) NOT NULL DEFAULT '',
  emp_apmaterno VARCHAR(40) NOT NULL DEFAULT '',
  emp_cargo VARCHAR(50) NULL,
  emp_correo VARCHAR(100) NULL,
  emp_telefono VARCHAR(30) NULL,
  emp_catlicencia VARCHAR(10) NULL,
  emp_licencia VARCHAR(20) NULL,
  emp_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- Employees as the screens list them (user editing, transfers, delivery-note drivers; clsBd.llenaEmpleado):
-- EmpDatos and Emp_Datos are the same full name under the two spellings the code uses.
CREATE VIEW V_Empleados AS
SELECT emp_id, CONCAT_WS(' ', emp_nombres, emp_appaterno, emp_apmaterno) AS EmpDatos,
       CONCAT_WS(' ', emp_nombres, emp_appaterno, emp_apmaterno) AS Emp_Datos, emp_cargo AS Cargo,
       emp_estado AS Estado, emp_tipodoc_id AS TpDocIdenti, emp_nrodoc AS NroDoc, emp_nombres AS Nombres,
       emp_appaterno AS ApPaterno, emp_apmaterno AS ApMaterno, emp_catlicencia AS CatLicencia,
       emp_licencia AS NroLicencia
FROM T_EMPLEADOS;

-- Users. The login reads every column of V_Usuario non-NULL; Nivel and Rol are read into Bytes.
CREATE TABLE Usuarios (
  us_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  us_emp_id INT NULL,
  us_usuario VARCHAR(30) NOT NULL UNIQUE,
  us_clave VARCHAR(50) NOT NULL DEFAULT '',
  us_clave2 VARCHAR(50) NOT NULL DEFAULT '',
  us_area VARCHAR(30) NOT NULL DEFAULT '',          -- 'TODOS', 'Sistemas', 'Ventas'...
  us_coperaciones VARCHAR(30) NOT NULL DEFAULT '',  -- 'TIENDA', 'ADMINISTRACION', 'SISTEMAS', 'ALMACEN'...
  us_nivel TINYINT UNSIGNED NOT NULL DEFAULT 1,
  us_loc_id INT NOT NULL DEFAULT 1,
  us_caja_id INT NOT NULL DEFAULT 1,
  us_rol TINYINT UNSIGNED NOT NULL DEFAULT 1,
  us_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- The login reads columns 0-9 in this order: us_id, Usuario, Clave, loc_id, Nlocal, Area, COPeraciones, Nivel, caja_id, Rol.
CREATE VIEW V_Usuario AS
SELECT u.us_id, u.us_usuario AS Usuario, u.us_clave AS Clave, u.us_loc_id AS loc_id,
       IFNULL(l.Loc_Nombre, '') AS Nlocal, u.us_area AS Area, u.us_coperaciones AS COPeraciones,
       u.us_nivel AS Nivel, u.us_caja_id AS caja_id, u.us_rol AS Rol, u.us_estado AS Estado,
       u.us_clave2 AS Clave2,
       IFNULL(CONCAT_WS(' ', e.emp_nombres, e.emp_appaterno, e.emp_apmaterno), '') AS Empleado,
       u.us_emp_id AS emp_id
FROM Usuarios u
LEFT JOIN Locales l ON l.loc_id = u.us_loc_id
LEFT JOIN T_EMPLEADOS e ON e.emp_id = u.us_emp_id;

-- Tax rates in percent, read by ClsParametrosTrib.Cargar after the login. partrib_id is also the
-- code a corporate sale stores in ven_partrib_id: 1 no deduction (IGV only), 2 retención, 3 detracción.
CREATE TABLE ParametroTributario (
  partrib_id INT NOT NULL PRIMARY KEY,
  partrib_nombre VARCHAR(30) NOT NULL,
  partrib_tasa DECIMAL(5,2) NOT NULL
);

-- ===== Tables and views the menu screens read when they open =====
-- Ids the program assigns itself (max+1 or top 1 ... desc) are plain INT keys; AUTO_INCREMENT only where
-- the row gets its id from the database. Positional INSERTs (no column list) fix the column order noted.

-- Document types, states and payment terms (reference rows in seed.sql).
CREATE TABLE Documentos (
  doc_id INT NOT NULL PRIMARY KEY,
  doc_nombre VARCHAR(50) NOT NULL
);

-- est_tabla says which screen a state belongs to: 'Ventas', 'Articulo', 'Cotizacion', 'GuiaRemision'.
CREATE TABLE Estado (
  est_id INT NOT NULL PRIMARY KEY,
  est_nombre VARCHAR(50) NOT NULL,
  est_tabla VARCHAR(30) NOT NULL
);

CREATE TABLE CondicionPago (
  cpag_id INT NOT NULL PRIMARY KEY,      -- 1 = Contado
  cpag_nombre VARCHAR(50) NOT NULL,
  cpag_dias INT NOT NULL DEFAULT 0
);

CREATE TABLE FormaPago (
  fpago_id INT NOT NULL PRIMARY KEY,
  fpago_nombre VARCHAR(50) NOT NULL
);

-- 1 compra, 2 venta, 3/4 ajustes de inventario; TipoInv_Mov 1 ingreso, 2 salida.
CREATE TABLE TipoInventario (
  TipoInv_id INT NOT NULL PRIMARY KEY,
  TipoInv_Nombre VARCHAR(50) NOT NULL,
  TipoInv_Mov TINYINT UNSIGNED NOT NULL DEFAULT 1,
  tipoinv_codSunat VARCHAR(2) NULL,
  agrupacion VARCHAR(30) NULL
);

-- Customers: cli_id 1 is the walk-in customer.
CREATE TABLE Clientes (
  cli_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cli_nombre VARCHAR(150) NOT NULL,
  cli_doc VARCHAR(15) NOT NULL DEFAULT '',
  cli_direccion VARCHAR(200) NULL,
  Cli_contacto VARCHAR(100) NULL,
  cli_telefono VARCHAR(30) NULL,
  cli_correo VARCHAR(100) NULL,
  cli_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- Customer branches (sp_ClienteSede_Insert: cli_id, sede, direccion, contacto, telefono, correo, estado).
CREATE TABLE ClienteSede (
  clised_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  clised_cli_id INT NOT NULL,
  clised_nombre VARCHAR(100) NOT NULL DEFAULT '',
  Clised_direccion VARCHAR(200) NULL,
  clised_contacto VARCHAR(100) NULL,
  clised_telefono VARCHAR(30) NULL,
  clised_correo VARCHAR(100) NULL,
  clised_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

CREATE VIEW V_ClienteSede AS
SELECT s.clised_nombre AS ClienteSede, c.cli_nombre AS cliente, s.clised_id AS Clised_id,
       s.clised_nombre AS NombreSede, IFNULL(s.Clised_direccion, '') AS DirSede,
       IFNULL(s.clised_contacto, '') AS ContactoSede, IFNULL(s.clised_telefono, '') AS TelefonoSede,
       IFNULL(s.clised_correo, '') AS correoSede, s.clised_estado AS estadoSede, s.clised_cli_id AS Cli_id
FROM ClienteSede s
JOIN Clientes c ON c.cli_id = s.clised_cli_id;

-- Sale header. ven_id comes from the program (legacy screens) or from the sales procedures (max+1).
-- ven_numdoc holds digits as text; ven_estadoSUNAT: '' / 'ENVIADO' / 'ERROR DE ENVIO'.
CREATE TABLE Ventas (
  ven_id INT NOT NULL PRIMARY KEY,
  ven_fecha DATETIME NOT NULL,
  ven_oc VARCHAR(50) NULL,
  ven_coti_id INT NOT NULL DEFAULT 0,
  ven_doc_id INT NOT NULL,
  ven_serie VARCHAR(10) NOT NULL DEFAULT '',
  ven_numdoc VARCHAR(20) NOT NULL DEFAULT '',
  ven_cli_id INT NOT NULL,
  Ven_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  ven_us_id INT NULL,
  ven_loc_id INT NULL,
  ven_cpago_id INT NULL,
  ven_epag_id INT NULL,
  ven_est_id INT NULL,
  ven_incigv BIT NOT NULL DEFAULT 1,
  ven_NroGuia VARCHAR(30) NULL,
  ven_FechaVcto DATETIME NULL,
  ven_observa VARCHAR(500) NULL,
  ven_credito VARCHAR(20) NULL,          -- legacy 'false' / 'true' / 'Retencion'
  ven_partrib_id INT NULL,               -- ParametroTributario: 1 none, 2 retención, 3 detracción
  ven_NroOc VARCHAR(50) NULL,
  ven_clisede_id INT NULL,
  ven_estadoSUNAT VARCHAR(30) NULL
);

-- Credit notes. nc_feha (sic) is the issue date; nc_estado 'ENVIADO' once Nubefact accepted it.
CREATE TABLE NotaCredito (
  nc_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  NC_VEN_ID INT NOT NULL,
  nc_feha DATETIME NOT NULL,
  nc_serie VARCHAR(10) NOT NULL,
  nc_numero VARCHAR(20) NOT NULL,
  nc_moneda VARCHAR(3) NOT NULL DEFAULT 'PEN',
  nc_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  nc_motivo VARCHAR(200) NULL,
  nc_estado VARCHAR(30) NOT NULL DEFAULT '',
  nc_estadoSunat VARCHAR(30) NULL,
  nc_mensajeSunat VARCHAR(500) NULL,
  nc_enlacePDF VARCHAR(300) NULL,
  nc_enlaceXML VARCHAR(300) NULL,
  nc_enlaceCDR VARCHAR(300) NULL
);

-- Articles and their masters.
CREATE TABLE ClasesArt (
  clas_id INT NOT NULL PRIMARY KEY,
  clas_nombre VARCHAR(100) NOT NULL
);

CREATE TABLE Marcas (
  mar_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Mar_Nombre VARCHAR(100) NOT NULL
);

CREATE TABLE UnidadMedida (
  unim_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  unim_nombre VARCHAR(50) NOT NULL,
  unim_ncorto VARCHAR(10) NOT NULL DEFAULT ''
);

CREATE TABLE Presentacion (
  pres_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pres_nombre VARCHAR(50) NOT NULL
);

-- art_tipo 'PR'/'PI'/'SC'; art_est_id 1 = Activo. art_uni_id is the other spelling of art_um_id (read only).
CREATE TABLE Articulos (
  art_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  art_codigo VARCHAR(30) NOT NULL DEFAULT '',
  art_nombre VARCHAR(200) NOT NULL,
  art_clas_id INT NULL,
  art_mar_id INT NULL,
  art_um_id INT NULL,
  art_uni_id INT AS (art_um_id) VIRTUAL,
  art_pres_id INT NULL,
  art_est_id INT NOT NULL DEFAULT 1,
  art_tipo VARCHAR(2) NOT NULL DEFAULT 'PR',
  art_precioCompra DECIMAL(18,4) NOT NULL DEFAULT 0,
  art_precioventa DECIMAL(18,2) NOT NULL DEFAULT 0,
  art_precioventamayor DECIMAL(18,2) NOT NULL DEFAULT 0,
  art_precioDistribuidor DECIMAL(18,2) NOT NULL DEFAULT 0,
  art_stock DECIMAL(18,2) NOT NULL DEFAULT 0,
  art_stockminimo DECIMAL(18,2) NOT NULL DEFAULT 0,
  art_alerta TINYINT NOT NULL DEFAULT 0,
  art_foto LONGBLOB NULL
);

-- art_alerta is worked out from the stock here (1 critical: none left, 2 at or below the minimum,
-- 3 available), because spArticulo_Insert always stores 0.
CREATE VIEW V_Articulos AS
SELECT a.art_id, a.art_codigo AS Codigo, a.art_nombre AS Articulo, IFNULL(c.clas_nombre, '') AS Clase,
       IFNULL(m.Mar_Nombre, '') AS Marca, IFNULL(u.unim_nombre, '') AS UnidadMedida,
       IFNULL(p.pres_nombre, '') AS Presentacion, IFNULL(e.est_nombre, '') AS Estado,
       a.art_precioCompra AS PrecioCompra, a.art_precioventa AS PrecioVenta,
       a.art_precioventamayor AS PrecioVentaMayor, a.art_precioDistribuidor AS PrecioDist,
       a.art_stock AS StockReal,
       CASE WHEN a.art_stock <= 0 THEN 'Critico' WHEN a.art_stock <= a.art_stockminimo THEN 'Minimo' ELSE 'Disponible' END AS StockAlerta,
       a.art_foto AS Foto, a.art_tipo AS TipoArt,
       CASE WHEN a.art_stock <= 0 THEN 1 WHEN a.art_stock <= a.art_stockminimo THEN 2 ELSE 3 END AS art_alerta
FROM Articulos a
LEFT JOIN ClasesArt c ON c.clas_id = a.art_clas_id
LEFT JOIN Marcas m ON m.mar_id = a.art_mar_id
LEFT JOIN UnidadMedida u ON u.unim_id = a.art_um_id
LEFT JOIN Presentacion p ON p.pres_id = a.art_pres_id
LEFT JOIN Estado e ON e.est_id = a.art_est_id;

-- Peruvian ubigeo: ubigeo_id is the INEI code (DDPPdd), so the department code is ubigeo_id DIV 10000.
CREATE TABLE Ubigeo (
  ubigeo_id INT NOT NULL PRIMARY KEY,
  ubigeo_Departamento VARCHAR(50) NOT NULL,
  ubigeo_Provincia VARCHAR(50) NOT NULL,
  ubigeo_Distrito VARCHAR(50) NOT NULL
);

CREATE VIEW V_Departamentos AS
SELECT DISTINCT ubigeo_Departamento AS Departamento, ubigeo_id DIV 10000 AS Dep_id
FROM Ubigeo;

-- Suppliers, their bank accounts (CuentaProv: positional INSERT of 8 values) and purchases.
CREATE TABLE Proveedores (
  prov_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  prov_nombre VARCHAR(150) NOT NULL,
  prov_doc VARCHAR(15) NOT NULL DEFAULT '',
  prov_contacto VARCHAR(100) NULL,
  prov_ubigeo_id INT NULL,
  prov_direccion VARCHAR(200) NULL,
  prov_telefono VARCHAR(30) NULL,
  prov_correo VARCHAR(100) NULL,
  prov_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

CREATE TABLE Bancos (
  ban_id INT NOT NULL PRIMARY KEY,
  ban_nombre VARCHAR(100) NOT NULL
);

CREATE TABLE TiposCuenta (
  tpc_id INT NOT NULL PRIMARY KEY,
  tpc_nombre VARCHAR(50) NOT NULL
);

CREATE TABLE CuentaProv (
  cp_id INT NOT NULL PRIMARY KEY,
  cp_prov_id INT NOT NULL,
  cp_ban_id INT NULL,
  cp_tpc_id INT NULL,
  cp_numerocuenta VARCHAR(40) NOT NULL DEFAULT '',
  cp_titular VARCHAR(150) NOT NULL DEFAULT '',
  cp_principal TINYINT NOT NULL DEFAULT 0,
  cp_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- Purchases. oc_formapago ('Contado'/'Credito'/'Letras') and oc_motivo are not named in the code:
-- V_ProvisionPagos needs them for FormaPago and MotivoPed.
CREATE TABLE COMPRAS (
  oc_id INT NOT NULL PRIMARY KEY,
  Oc_Ped_id INT NULL,
  Oc_estadopago VARCHAR(20) NULL,
  oc_formapago VARCHAR(20) NULL,
  oc_motivo VARCHAR(200) NULL
);

-- Cash module: boxes, cost centres, document types, income/expense types and classes.
-- Cajas: positional INSERT of 5 values; Caja_TMoneda is INVISIBLE so that INSERT and SELECT * skip it.
CREATE TABLE Cajas (
  Caja_Nro INT NOT NULL PRIMARY KEY,          -- read into a Byte: 0-255
  Caja_Nombre VARCHAR(100) NOT NULL,
  Caja_Descripcion VARCHAR(200) NOT NULL DEFAULT '',
  Caja_estado VARCHAR(20) NOT NULL DEFAULT 'Activo',
  caja_nivel VARCHAR(30) NOT NULL DEFAULT '',  -- user levels, e.g. '1-4'
  Caja_TMoneda VARCHAR(10) INVISIBLE NOT NULL DEFAULT 'SOLES'
);

-- ids 0 and 1 are kept out of pick lists; cc_sede groups them for V_SedeCCostos.
CREATE TABLE CCostos (
  cc_id INT NOT NULL PRIMARY KEY,
  cc_nombre VARCHAR(100) NOT NULL,
  cc_estado VARCHAR(20) NOT NULL DEFAULT 'Activo',
  cc_sede VARCHAR(100) NOT NULL DEFAULT ''
);

CREATE VIEW V_SedeCCostos AS
SELECT cc_sede AS Sede, cc_nombre AS CCostos FROM CCostos WHERE cc_estado = 'Activo';

CREATE TABLE TIPODOCUMENTO (
  tipodoc_id INT NOT NULL PRIMARY KEY,        -- read into a Byte: 0-255
  tipodoc_nombre VARCHAR(60) NOT NULL,
  tipodoc_ncorto VARCHAR(10) NOT NULL DEFAULT '',
  tipodoc_nivelacceso VARCHAR(30) NOT NULL DEFAULT ''
);

-- Positional INSERT of 2 values (id, nombre) for both class tables.
CREATE TABLE CLASEGRESO (
  Clasegr_id INT NOT NULL PRIMARY KEY,
  Clasegr_nombre VARCHAR(100) NOT NULL
);

-- frmcajas updates Claseing_nombre, everything else reads Clasing_nombre: the trigger copies one into the other.
CREATE TABLE Claseingreso (
  Clasing_id INT NOT NULL PRIMARY KEY,
  Clasing_nombre VARCHAR(100) NOT NULL,
  Claseing_nombre VARCHAR(100) INVISIBLE NULL
);

DELIMITER //
CREATE TRIGGER Claseingreso_nombre BEFORE UPDATE ON Claseingreso FOR EACH ROW
BEGIN
  IF NOT (NEW.Claseing_nombre <=> OLD.Claseing_nombre) THEN
    SET NEW.Clasing_nombre = NEW.Claseing_nombre;
  END IF;
END//
DELIMITER ;

-- Positional INSERT of 5 values: id, nombre, clase, estado, nivel de acceso (e.g. '1-2-3-4-5').
CREATE TABLE TIPOINGRESO (
  tping_id INT NOT NULL PRIMARY KEY,
  tping_Nombre VARCHAR(100) NOT NULL,
  tping_clasing_id INT NULL,
  tping_estado VARCHAR(20) NOT NULL DEFAULT 'Activo',
  tping_nivelAcceso VARCHAR(30) NOT NULL DEFAULT ''
);

CREATE TABLE TIPOEGRESO (
  tpegr_id INT NOT NULL PRIMARY KEY,
  tpegr_Nombre VARCHAR(100) NOT NULL,
  tpegr_clasegr_id INT NULL,
  tpegr_estado VARCHAR(20) NOT NULL DEFAULT 'Activo',
  tpegr_nivelAcceso VARCHAR(30) NOT NULL DEFAULT ''
);

-- Positional INSERT of 5 values; subtipo_movi_id is the parent tping_id or tpegr_id.
CREATE TABLE SubTipoMovimientos (
  subtipo_id INT NOT NULL PRIMARY KEY,
  subtipo_Nombre VARCHAR(100) NOT NULL,
  subtipo_movi_id INT NULL,
  subtipo_movimiento VARCHAR(20) NOT NULL DEFAULT '',   -- 'Ingreso' / 'Egreso'
  subtipo_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- FrmTablas lists the types of the movement chosen in its combo: columns 0 id, 1 nombre, 2 clase.
CREATE VIEW V_tipoIngreso AS
SELECT t.tping_id AS Id, t.tping_Nombre AS Nombre, IFNULL(c.Clasing_nombre, '') AS Clase,
       t.tping_estado AS Estado, t.tping_nivelAcceso AS NivelAcceso
FROM TIPOINGRESO t
LEFT JOIN Claseingreso c ON c.Clasing_id = t.tping_clasing_id;

-- Cash movements: positional INSERT of 18 values in this order. Tipomov: 1 ingreso, 2 egreso (or a
-- difference), 3 traslado entrada, 4 traslado salida. Columns 3, 14, 15 and 18 are not named in the code.
CREATE TABLE Cajagen (
  cajagen_id INT NOT NULL PRIMARY KEY,
  cajagen_caja_id INT NOT NULL,
  cajagen_tipomov TINYINT NOT NULL,
  cajagen_fechaopera DATETIME NOT NULL,
  cajagen_fechaliquida DATETIME NOT NULL,
  cajagen_tping_id INT NULL,
  cajagen_tpegr_id INT NULL,
  cajagen_subtipo_id INT NULL,
  cajagen_cliprov VARCHAR(150) NULL,
  CAJAGEN_detalle VARCHAR(500) NULL,
  cajagen_tipodoc_id INT NULL,
  cajagen_nrodoc VARCHAR(30) NULL,
  cajagen_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  cajagen_loc_id INT NULL,
  cajagen_us_id INT NULL,
  cajagen_reftraslado INT NULL,
  cajagen_cc_id INT NULL,
  cajagen_tc DOUBLE NOT NULL DEFAULT 1
);

-- Expenses to be accounted for: positional INSERT of 8 values.
CREATE TABLE GastosporRendir (
  gasrendir_id INT NOT NULL PRIMARY KEY,
  GasRendir_cajagen_id INT NOT NULL,
  GasRendir_tpegr_id INT NULL,
  GasRendir_Abonoa VARCHAR(150) NULL,
  GasRendir_Responsable VARCHAR(150) NULL,
  GasRendir_cc_id INT NULL,
  GasRendir_liquidado VARCHAR(2) NULL,        -- 'SI' / 'NO'
  GasRendir_notas VARCHAR(500) NULL
);

CREATE VIEW V_CAjagen AS
SELECT g.cajagen_id AS id, g.cajagen_fechaliquida AS fechaliquida, g.cajagen_fechaopera AS fechaopera,
       c.Caja_Nombre AS caja, ti.tping_Nombre AS TipoIng, te.tpegr_Nombre AS TipoEgr, s.subtipo_Nombre AS Subtipo,
       g.cajagen_cliprov AS ClienteProv, td.tipodoc_nombre AS TipoDoc, g.cajagen_nrodoc AS NroDoc,
       g.cajagen_monto AS Monto, g.CAJAGEN_detalle AS Detalle, g.cajagen_tipomov AS Tipomov,
       cc.cc_nombre AS cede, ce.Clasegr_nombre AS clasegr, IFNULL(ce.Clasegr_nombre, ci.Clasing_nombre) AS clase,
       CASE g.cajagen_tipomov WHEN 1 THEN 'Ingreso' WHEN 2 THEN 'Egreso' WHEN 3 THEN 'Traslado Ingreso'
            ELSE 'Traslado Salida' END AS Movimiento,
       gr.GasRendir_liquidado AS liquidado
FROM Cajagen g
LEFT JOIN Cajas c ON c.Caja_Nro = g.cajagen_caja_id
LEFT JOIN TIPOINGRESO ti ON ti.tping_id = g.cajagen_tping_id
LEFT JOIN TIPOEGRESO te ON te.tpegr_id = g.cajagen_tpegr_id
LEFT JOIN SubTipoMovimientos s ON s.subtipo_id = g.cajagen_subtipo_id
LEFT JOIN TIPODOCUMENTO td ON td.tipodoc_id = g.cajagen_tipodoc_id
LEFT JOIN CCostos cc ON cc.cc_id = g.cajagen_cc_id
LEFT JOIN CLASEGRESO ce ON ce.Clasegr_id = te.tpegr_clasegr_id
LEFT JOIN Claseingreso ci ON ci.Clasing_id = ti.tping_clasing_id
LEFT JOIN GastosporRendir gr ON gr.GasRendir_cajagen_id = g.cajagen_id;

-- Payment provisions: positional INSERT of 15 values in this order; prov_origen_id (the purchase it
-- comes from) is INVISIBLE so that INSERT skips it. prov_id is the key, as Proveedores' is.
CREATE TABLE ProvisionPagos (
  prov_id INT NOT NULL PRIMARY KEY,
  prov_fecha DATETIME NOT NULL,
  prov_cc_id INT NULL,
  prov_documento VARCHAR(30) NULL,            -- '<tipodoc_ncorto>-<id>'
  prov_prov_id INT NULL,                      -- Proveedores
  prov_clasegr_id INT NULL,
  prov_tipoegr_id INT NULL,
  prov_concepto VARCHAR(500) NULL,
  prov_fechavence DATETIME NULL,
  prov_moneda VARCHAR(10) NOT NULL DEFAULT 'SOLES',
  prov_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  prov_estado VARCHAR(20) NULL,               -- 'AUTORIZADO'...
  prov_tpdoc_id INT NULL,
  prov_nrodoc VARCHAR(30) NULL,
  Prov_Estpago VARCHAR(20) NULL,              -- 'PENDIENTE' / 'PROCESO' / 'CANCELADO'
  prov_origen_id INT INVISIBLE NULL
);

CREATE VIEW V_ProvisionPagos AS
SELECT p.prov_id AS Id, p.prov_fecha AS FechaProvision, cc.cc_nombre AS Ccostos, ce.Clasegr_nombre AS CEgreso,
       te.tpegr_Nombre AS TEgreso, p.prov_concepto AS Concepto, p.prov_fechavence AS FechaVcto,
       p.prov_moneda AS Moneda, p.prov_monto AS Monto, td.tipodoc_nombre AS Documento, p.prov_nrodoc AS NroDoc,
       p.prov_origen_id AS Origenid, pv.prov_doc AS NroRuc, pv.prov_nombre AS Proveedor,
       tc.tpc_nombre AS TipoCuenta, b.ban_nombre AS Banco, cp.cp_numerocuenta AS NroCuenta, cp.cp_titular AS Titular,
       p.prov_estado AS Estado, p.Prov_Estpago AS EstPago, IFNULL(o.oc_formapago, 'Contado') AS FormaPago,
       p.prov_concepto AS MotivoOc, o.oc_motivo AS MotivoPed, o.Oc_Ped_id AS NroPed
FROM ProvisionPagos p
LEFT JOIN CCostos cc ON cc.cc_id = p.prov_cc_id
LEFT JOIN CLASEGRESO ce ON ce.Clasegr_id = p.prov_clasegr_id
LEFT JOIN TIPOEGRESO te ON te.tpegr_id = p.prov_tipoegr_id
LEFT JOIN TIPODOCUMENTO td ON td.tipodoc_id = p.prov_tpdoc_id
LEFT JOIN Proveedores pv ON pv.prov_id = p.prov_prov_id
LEFT JOIN CuentaProv cp ON cp.cp_prov_id = p.prov_prov_id AND cp.cp_principal = 1
LEFT JOIN TiposCuenta tc ON tc.tpc_id = cp.cp_tpc_id
LEFT JOIN Bancos b ON b.ban_id = cp.cp_ban_id
LEFT JOIN COMPRAS o ON o.oc_id = p.prov_origen_id;

-- ===== Procedures the menu screens call when they open =====
DELIMITER //

-- FrmControlNC: credit notes issued between two dates; a NULL filter means "all". @EstadoNC is one of
-- 'Registrada', 'Aceptada', 'Rechazada', 'Anulada', worked out from the stored states. No NC type is
-- stored (spNotaCredito_insert passes none), so @TipoNC filters nothing.
CREATE PROCEDURE spNotaCredito_Listar(p_FechaDesde DATE, p_FechaHasta DATE, p_TipoDocumento INT, p_TipoNC INT,
                                      p_Cli_id INT, p_NroDocumento VARCHAR(25), p_EstadoNC VARCHAR(35))
BEGIN
  SELECT n.nc_id AS NC_Id, n.nc_feha, v.ven_doc_id, v.ven_serie AS DocSerie, v.ven_numdoc AS DocNumero,
         c.cli_nombre AS Cliente, n.nc_serie AS SerieNC, n.nc_numero AS NumNC, n.nc_motivo, n.nc_monto,
         n.nc_estado AS Estado, n.nc_estadoSunat
  FROM NotaCredito n
  JOIN Ventas v ON v.ven_id = n.NC_VEN_ID
  LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
  WHERE n.nc_feha >= p_FechaDesde AND n.nc_feha < p_FechaHasta + INTERVAL 1 DAY
    AND (p_TipoDocumento IS NULL OR v.ven_doc_id = p_TipoDocumento)
    AND (p_Cli_id IS NULL OR v.ven_cli_id = p_Cli_id)
    AND (p_NroDocumento IS NULL OR CONCAT(v.ven_serie, '-', v.ven_numdoc) LIKE CONCAT('%', p_NroDocumento, '%'))
    AND (p_EstadoNC IS NULL OR p_EstadoNC =
         CASE WHEN n.nc_estado LIKE 'ANULAD%' THEN 'Anulada'
              WHEN n.nc_estadoSunat = 'ACEPTADO' THEN 'Aceptada'
              WHEN n.nc_estadoSunat LIKE 'RECHAZAD%' THEN 'Rechazada'
              ELSE 'Registrada' END)
  ORDER BY n.nc_feha, n.nc_id;
END//

-- FrmFacturacionSUNAT: voided electronic sales (facturas, boletas) of the period with their void-request
-- state; NULL @EstadoSunat lists all.
CREATE PROCEDURE spControlSunat_Listar(p_FechaIni DATE, p_FechaFin DATE, p_EstadoSunat VARCHAR(30))
BEGIN
  SELECT v.ven_id AS IdVenta, v.ven_fecha AS Fecha, d.doc_nombre AS Documento, v.ven_serie AS Serie,
         v.ven_numdoc AS Numero, c.cli_nombre AS Cliente, v.Ven_monto AS Monto,
         IFNULL(v.ven_estadoSUNAT, '') AS EstadoSunat
  FROM Ventas v
  JOIN Estado e ON e.est_id = v.ven_est_id
  LEFT JOIN Documentos d ON d.doc_id = v.ven_doc_id
  LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
  WHERE v.ven_doc_id IN (5, 6) AND e.est_nombre LIKE 'Anulado%'
    AND v.ven_fecha >= p_FechaIni AND v.ven_fecha < p_FechaFin + INTERVAL 1 DAY
    AND (p_EstadoSunat IS NULL OR IFNULL(v.ven_estadoSUNAT, '') = p_EstadoSunat)
  ORDER BY v.ven_fecha, v.ven_id;
END//

DELIMITER ;
