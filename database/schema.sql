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
  oc_motivo VARCHAR(200) NULL,
  oc_fecha DATETIME NULL,
  oc_prov_id INT NULL,
  oc_moneda VARCHAR(10) NULL,
  oc_usuario VARCHAR(50) NULL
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
              WHEN n.nc_estadoSunat = 'ACEPTADO' OR n.nc_estado = 'ENVIADO' THEN 'Aceptada'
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

-- Customers and their branches: the procedures of the client screens (frmClientes, FrmBucarcliente,
-- FRMRegistroCliente, frmClisede) and of the quotation and corporate-sale screens that list clients.
DELIMITER //

-- FrmRegistroVentaNew: active clients for the name autocomplete.
DROP PROCEDURE IF EXISTS spClientes_ListarAuto//
CREATE PROCEDURE spClientes_ListarAuto()
BEGIN
  SELECT cli_id AS ClienteID, cli_nombre AS Cliente, cli_doc AS Ruc_Dni, IFNULL(cli_direccion, '') AS Direccion,
         IFNULL(cli_telefono, '') AS Telefono
  FROM Clientes WHERE cli_estado = 'Activo' ORDER BY cli_nombre;
END//

-- frmClientes and FrmBucarcliente: clients whose name or RUC/DNI contains the text.
DROP PROCEDURE IF EXISTS sp_Clientes_Buscar//
CREATE PROCEDURE sp_Clientes_Buscar(p_Texto VARCHAR(150))
BEGIN
  SELECT cli_id AS Cli_id, cli_nombre AS Cliente, cli_doc AS Ruc_Dni, IFNULL(cli_direccion, '') AS Direccion,
         IFNULL(Cli_contacto, '') AS Contacto, IFNULL(cli_telefono, '') AS Telefono,
         IFNULL(cli_correo, '') AS Correo, cli_estado AS Estado
  FROM Clientes
  WHERE cli_nombre LIKE CONCAT('%', IFNULL(p_Texto, ''), '%') OR cli_doc LIKE CONCAT('%', IFNULL(p_Texto, ''), '%')
  ORDER BY cli_nombre;
END//

-- frmClientes (new client) and FRMRegistroCliente.
DROP PROCEDURE IF EXISTS sp_Clientes_Insert//
CREATE PROCEDURE sp_Clientes_Insert(p_Nombre VARCHAR(150), p_Doc VARCHAR(15), p_Direccion VARCHAR(200),
  p_Contacto VARCHAR(100), p_Telefono VARCHAR(30), p_Correo VARCHAR(100), p_Estado VARCHAR(20))
  INSERT INTO Clientes (cli_nombre, cli_doc, cli_direccion, Cli_contacto, cli_telefono, cli_correo, cli_estado)
  VALUES (p_Nombre, p_Doc, p_Direccion, p_Contacto, p_Telefono, p_Correo, p_Estado)//

DROP PROCEDURE IF EXISTS sp_Clientes_Update//
CREATE PROCEDURE sp_Clientes_Update(p_Cli_id INT, p_Nombre VARCHAR(150), p_Doc VARCHAR(15), p_Direccion VARCHAR(200),
  p_Contacto VARCHAR(100), p_Telefono VARCHAR(30), p_Correo VARCHAR(100), p_Estado VARCHAR(20))
  UPDATE Clientes SET cli_nombre = p_Nombre, cli_doc = p_Doc, cli_direccion = p_Direccion, Cli_contacto = p_Contacto,
         cli_telefono = p_Telefono, cli_correo = p_Correo, cli_estado = p_Estado
  WHERE cli_id = p_Cli_id//

-- FrmCotizacionNew: a client's active branches (col 0 = value, col 1 = display).
DROP PROCEDURE IF EXISTS sp_ClienteSede_Listar//
CREATE PROCEDURE sp_ClienteSede_Listar(p_Cli_id INT)
BEGIN
  SELECT clised_id AS SedeID, clised_nombre AS Sede, IFNULL(Clised_direccion, 'Sin Direccion') AS DireccionSede
  FROM ClienteSede WHERE clised_cli_id = p_Cli_id AND clised_estado = 'Activo' ORDER BY clised_nombre;
END//

-- frmClisede: sp_ClienteSede_Insert cli_id,'sede','dir','contacto','telf','correo','estado'; Update takes clised_id first.
DROP PROCEDURE IF EXISTS sp_ClienteSede_Insert//
CREATE PROCEDURE sp_ClienteSede_Insert(p_cli_id INT, p_sede VARCHAR(100), p_direccion VARCHAR(200),
  p_contacto VARCHAR(100), p_telefono VARCHAR(30), p_correo VARCHAR(100), p_estado VARCHAR(20))
  INSERT INTO ClienteSede (clised_cli_id, clised_nombre, Clised_direccion, clised_contacto, clised_telefono,
                           clised_correo, clised_estado)
  VALUES (p_cli_id, p_sede, p_direccion, p_contacto, p_telefono, p_correo, p_estado)//

DROP PROCEDURE IF EXISTS sp_ClienteSede_Update//
CREATE PROCEDURE sp_ClienteSede_Update(p_clised_id INT, p_cli_id INT, p_sede VARCHAR(100), p_direccion VARCHAR(200),
  p_contacto VARCHAR(100), p_telefono VARCHAR(30), p_correo VARCHAR(100), p_estado VARCHAR(20))
  UPDATE ClienteSede SET clised_cli_id = p_cli_id, clised_nombre = p_sede, Clised_direccion = p_direccion,
         clised_contacto = p_contacto, clised_telefono = p_telefono, clised_correo = p_correo, clised_estado = p_estado
  WHERE clised_id = p_clised_id//

DELIMITER ;

-- Article objects for FRMBuscarArticulo, FrmBuscarArticuloNew, FrmCotizacionNew / FrmRegistroVentaNew (stock),
-- FRMModeloBuses and the Load of FRMRegistroUnidades. Articulos, V_Articulos, Marcas, UnidadMedida are in schema.sql.

-- Active articles with their prices and stock, in the lower-case names the search grids bind.
CREATE OR REPLACE VIEW V_ArticuloSaldos AS
SELECT art_id, Codigo AS codigo, Articulo AS articulo, PrecioCompra AS preciocompra, PrecioVenta AS precioventa,
       PrecioVentaMayor AS precioventamayor, StockReal AS stockreal, Presentacion AS presentacion, Estado AS estado,
       PrecioDist, Marca
FROM V_Articulos;

-- Stock of one article (all warehouses: the callers always pass a NULL warehouse).
DROP PROCEDURE IF EXISTS spArticulo_Stock;
DELIMITER //
CREATE PROCEDURE spArticulo_Stock(p_ArticuloID INT, p_almacenID INT)
BEGIN
  SELECT IFNULL((SELECT art_stock FROM Articulos WHERE art_id = p_ArticuloID), 0) AS Stock;
END//
DELIMITER ;

CREATE TABLE IF NOT EXISTS ModeloBus (
  mod_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  mod_nombre VARCHAR(100) NOT NULL
);

-- Units (FRMRegistroUnidades; sp_vehiculo_insert passes its 18 values in this order).
CREATE TABLE IF NOT EXISTS Vehiculos (
  vehi_id INT NOT NULL PRIMARY KEY,
  vehi_fecha DATETIME NULL,
  vehi_nro VARCHAR(20) NOT NULL DEFAULT '',
  vehi_placa VARCHAR(15) NOT NULL DEFAULT '',
  vehi_mar_id INT NULL,
  vehi_mod_id INT NULL,
  vehi_chasis VARCHAR(50) NOT NULL DEFAULT '',
  vehi_motor VARCHAR(50) NOT NULL DEFAULT '',
  vehi_anio INT NOT NULL DEFAULT 0,
  vehi_color VARCHAR(50) NOT NULL DEFAULT '',
  vehi_asientos DECIMAL(10,2) NOT NULL DEFAULT 0,
  vehi_pax DECIMAL(10,2) NOT NULL DEFAULT 0,
  vehi_TipoServicio VARCHAR(50) NOT NULL DEFAULT '',
  vehi_observacion VARCHAR(200) NOT NULL DEFAULT '',
  vehi_galonaje DECIMAL(10,2) NOT NULL DEFAULT 0,
  vehi_tanqueo DECIMAL(10,2) NOT NULL DEFAULT 0,
  vehi_gps VARCHAR(50) NOT NULL DEFAULT '',
  vehi_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- Quotations: the legacy screens (frmCotizacion, FrmNuevacotizacion: ven_* columns, app ids) and the
-- corporate quotation (FrmCotizacionNew: spCotizar_*, spDTCotizar_*) share Cotizacion and DTCotizacion,
-- so a line's dtcoti_coti_id and V_DTCotizacion.Doc_id are the quotation's ven_id in both.

-- Sale conditions offered on a quotation (FrmCondionespago, the GrupoCondi panel of frmCotizacion).
CREATE TABLE IF NOT EXISTS CondicionesVenta (
  cond_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cond_nombre VARCHAR(300) NOT NULL,
  cond_estado VARCHAR(20) NOT NULL DEFAULT 'Activo'
);

-- Quotation header. Legacy rows get ven_id from the program (top 1 ... desc + 1), corporate ones from
-- spCotizar_Insert. ven_estcoti_id is the corporate quotation's state (2 venta registrada, 3 cotización,
-- 4 aprobada, 6 anulada, 7 rechazada; FrmCotizacionNew.EstadoCotizacion) and NULL on legacy rows,
-- whose state is ven_est_id (Estado).
CREATE TABLE IF NOT EXISTS Cotizacion (
  ven_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Ven_Fecha DATETIME NOT NULL,
  Ven_Observa VARCHAR(1000) NULL,
  ven_coti_id INT NULL,
  ven_doc_id INT NULL,
  ven_serie VARCHAR(10) NOT NULL DEFAULT '',
  ven_numdoc VARCHAR(20) NOT NULL DEFAULT '',
  ven_cli_id INT NOT NULL,
  Ven_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  ven_us_id INT NULL,
  ven_estcompra INT NULL,
  ven_cpago_id INT NULL,
  ven_epag_id INT NULL,
  ven_est_id INT NULL,
  ven_incigv BIT NOT NULL DEFAULT 1,
  ven_NroGuia VARCHAR(30) NULL,
  ven_FechaVcto DATETIME NULL,
  ven_clisede_id INT NULL,
  ven_loc_id INT NULL,
  ven_vendedor_id INT NULL,        -- T_EMPLEADOS (spVendedor)
  ven_moneda VARCHAR(3) NULL,      -- 'PEN' / 'USD'
  ven_validez INT NULL,            -- days
  ven_condiciones VARCHAR(2000) NULL,
  ven_subtotal DECIMAL(18,2) NULL,
  ven_igv DECIMAL(18,2) NULL,
  ven_estcoti_id INT NULL
);

-- Quotation lines. Legacy lines: id, quotation, article, quantity, IGV-inclusive price, note
-- (sp_DTCotiza_insert); corporate lines also keep item number and the amounts of ClsCalculos.
CREATE TABLE IF NOT EXISTS DTCotizacion (
  dtcoti_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dtcoti_coti_id INT NOT NULL,
  dtcoti_item INT NULL,
  dtcoti_art_id INT NOT NULL,
  dtcoti_cantidad DECIMAL(18,3) NOT NULL DEFAULT 0,
  dtcoti_precio DECIMAL(18,4) NOT NULL DEFAULT 0,
  dtcoti_descuento DECIMAL(18,2) NULL,
  dtcoti_valorunitario DECIMAL(18,4) NULL,
  dtcoti_subtotal DECIMAL(18,2) NULL,
  dtcoti_igv DECIMAL(18,2) NULL,
  dtcoti_total DECIMAL(18,2) NULL,
  dtcoti_observa VARCHAR(500) NULL,
  dtcoti_factor DECIMAL(18,4) NULL,
  dtcoti_costounitario DECIMAL(18,4) NULL,
  dtcoti_costototal DECIMAL(18,2) NULL,
  KEY (dtcoti_coti_id)
);

-- Lines of a quotation (Doc_id) for the screens and the typed DataSetCotiza (frmRepcotizacion).
-- Legacy lines have only the IGV-inclusive price; the amounts without IGV come from the IGV rate.
CREATE OR REPLACE VIEW V_DTCotizacion AS
SELECT d.dtcoti_id, a.art_nombre AS Articulo, d.dtcoti_cantidad AS Cantidad, d.dtcoti_precio AS Precio,
       IFNULL(d.dtcoti_total, ROUND(d.dtcoti_cantidad * d.dtcoti_precio, 2)) AS Importe, d.dtcoti_art_id AS Art_id,
       IFNULL(d.dtcoti_valorunitario, d.dtcoti_precio / t.factor) AS PreciosinIgv,
       IFNULL(d.dtcoti_subtotal, d.dtcoti_cantidad * d.dtcoti_precio / t.factor) AS subtotal,
       d.dtcoti_coti_id AS Doc_id, IFNULL(p.pres_nombre, '') AS Presentacion, c.ven_incigv AS incigv,
       IFNULL(ROUND(d.dtcoti_total / d.dtcoti_cantidad, 2), d.dtcoti_precio) AS precioigv,
       IFNULL(d.dtcoti_observa, '') AS Observaitem, a.art_foto AS Foto
FROM DTCotizacion d
JOIN Cotizacion c ON c.ven_id = d.dtcoti_coti_id
JOIN Articulos a ON a.art_id = d.dtcoti_art_id
LEFT JOIN Presentacion p ON p.pres_id = a.art_pres_id
CROSS JOIN (SELECT IFNULL(MAX(1 + partrib_tasa / 100), 1.18) AS factor FROM ParametroTributario WHERE partrib_nombre = 'IGV') t;

-- The seller's signature on the printed quotation (frmRepcotizacion reads NombreCompleto, Cargo,
-- correo, Telefono by usuario).
CREATE OR REPLACE VIEW V_Usuarios AS
SELECT u.us_id, u.us_usuario AS usuario,
       IFNULL(CONCAT_WS(' ', e.emp_nombres, e.emp_appaterno, e.emp_apmaterno), u.us_usuario) AS NombreCompleto,
       IFNULL(e.emp_cargo, '') AS Cargo, IFNULL(e.emp_correo, '') AS correo, IFNULL(e.emp_telefono, '') AS Telefono
FROM Usuarios u
LEFT JOIN T_EMPLEADOS e ON e.emp_id = u.us_emp_id;


DELIMITER //

-- Payment terms for the combos (LlenarCBO2: value column 0, text column 1). 1 = Contado.
DROP PROCEDURE IF EXISTS spCondicionPago//
CREATE PROCEDURE spCondicionPago()
BEGIN
  SELECT cpag_id AS CondPagoID, cpag_nombre AS CondicionPago FROM CondicionPago ORDER BY cpag_id;
END//

-- Sellers: the active employees.
DROP PROCEDURE IF EXISTS spVendedor//
CREATE PROCEDURE spVendedor()
BEGIN
  SELECT emp_id AS VendedorID, CONCAT_WS(' ', emp_nombres, emp_appaterno, emp_apmaterno) AS Vendedor
  FROM T_EMPLEADOS WHERE emp_estado = 'Activo' ORDER BY 2;
END//

-- New corporate quotation in state 3 (cotización), numbered COT-0000001, COT-0000002...
DROP PROCEDURE IF EXISTS spCotizar_Insert//
CREATE PROCEDURE spCotizar_Insert(p_coti_fecha DATE, p_coti_cli_id INT, p_coti_clisede_id INT, p_coti_ven_id INT,
  p_coti_cpago_id INT, p_coti_moneda VARCHAR(3), p_coti_incigv BIT, p_coti_validez INT, p_coti_fechavcto DATE,
  p_coti_condiciones VARCHAR(2000), p_coti_observa VARCHAR(1000), p_coti_subtotal DECIMAL(18,2),
  p_coti_igv DECIMAL(18,2), p_coti_total DECIMAL(18,2), p_coti_us_id INT)
BEGIN
  DECLARE v_num VARCHAR(20);
  SELECT LPAD(IFNULL(MAX(CAST(ven_numdoc AS UNSIGNED)), 0) + 1, 7, '0') INTO v_num FROM Cotizacion WHERE ven_serie = 'COT';
  INSERT INTO Cotizacion (Ven_Fecha, ven_serie, ven_numdoc, ven_cli_id, ven_clisede_id, ven_vendedor_id, ven_cpago_id,
         ven_moneda, ven_incigv, ven_validez, ven_FechaVcto, ven_condiciones, Ven_Observa, ven_subtotal, ven_igv,
         Ven_monto, ven_us_id, ven_estcoti_id)
  VALUES (p_coti_fecha, 'COT', v_num, p_coti_cli_id, p_coti_clisede_id, p_coti_ven_id, p_coti_cpago_id,
         p_coti_moneda, p_coti_incigv, p_coti_validez, p_coti_fechavcto, p_coti_condiciones, p_coti_observa,
         p_coti_subtotal, p_coti_igv, p_coti_total, p_coti_us_id, 3);
  SELECT CAST(LAST_INSERT_ID() AS INT) AS coti_id, CONCAT('COT-', v_num) AS coti_numero;
END//

DROP PROCEDURE IF EXISTS spDTCotizar_Insert//
CREATE PROCEDURE spDTCotizar_Insert(p_dtcoti_coti_id INT, p_dtcoti_item INT, p_dtcoti_art_id INT,
  p_dtcoti_cantidad DECIMAL(18,3), p_dtcoti_precio DECIMAL(18,4), p_dtcoti_descuento DECIMAL(18,2),
  p_dtcoti_valorunitario DECIMAL(18,4), p_dtcoti_subtotal DECIMAL(18,2), p_dtcoti_igv DECIMAL(18,2),
  p_dtcoti_total DECIMAL(18,2), p_dtcoti_observa VARCHAR(500), p_dtcoti_factor DECIMAL(18,4),
  p_dtcoti_costounitario DECIMAL(18,4), p_dtcoti_costototal DECIMAL(18,2))
BEGIN
  INSERT INTO DTCotizacion (dtcoti_coti_id, dtcoti_item, dtcoti_art_id, dtcoti_cantidad, dtcoti_precio, dtcoti_descuento,
         dtcoti_valorunitario, dtcoti_subtotal, dtcoti_igv, dtcoti_total, dtcoti_observa, dtcoti_factor,
         dtcoti_costounitario, dtcoti_costototal)
  VALUES (p_dtcoti_coti_id, p_dtcoti_item, p_dtcoti_art_id, p_dtcoti_cantidad, p_dtcoti_precio, p_dtcoti_descuento,
         p_dtcoti_valorunitario, p_dtcoti_subtotal, p_dtcoti_igv, p_dtcoti_total, p_dtcoti_observa, p_dtcoti_factor,
         p_dtcoti_costounitario, p_dtcoti_costototal);
END//

DROP PROCEDURE IF EXISTS spCotizar_Update//
CREATE PROCEDURE spCotizar_Update(p_CotizacionID BIGINT, p_Fecha DATE, p_ClienteID INT, p_ClienteSedeID INT,
  p_VendedorID INT, p_CondicionPagoID INT, p_Moneda VARCHAR(3), p_IncluyeIGV BIT, p_Validez INT,
  p_FechaVencimiento DATE, p_Condiciones VARCHAR(2000), p_Observacion VARCHAR(1000), p_SubTotal DECIMAL(18,2),
  p_IGV DECIMAL(18,2), p_Total DECIMAL(18,2), p_UsuarioID INT)
BEGIN
  UPDATE Cotizacion SET Ven_Fecha = p_Fecha, ven_cli_id = p_ClienteID, ven_clisede_id = p_ClienteSedeID,
         ven_vendedor_id = p_VendedorID, ven_cpago_id = p_CondicionPagoID, ven_moneda = p_Moneda,
         ven_incigv = p_IncluyeIGV, ven_validez = p_Validez, ven_FechaVcto = p_FechaVencimiento,
         ven_condiciones = p_Condiciones, Ven_Observa = p_Observacion, ven_subtotal = p_SubTotal,
         ven_igv = p_IGV, Ven_monto = p_Total, ven_us_id = p_UsuarioID
  WHERE ven_id = p_CotizacionID;
END//

DROP PROCEDURE IF EXISTS spDTCotizar_Delete//
CREATE PROCEDURE spDTCotizar_Delete(p_CotizacionID INT)
BEGIN
  DELETE FROM DTCotizacion WHERE dtcoti_coti_id = p_CotizacionID;
END//

DROP PROCEDURE IF EXISTS spCotizar_Get//
CREATE PROCEDURE spCotizar_Get(p_CotizacionID INT)
BEGIN
  SELECT q.ven_id AS CotizacionID, CONCAT(q.ven_serie, '-', q.ven_numdoc) AS Numero, q.Ven_Fecha AS Fecha,
         q.ven_cli_id AS ClienteID, c.cli_nombre AS Cliente, c.cli_doc AS Ruc_Doc, q.ven_clisede_id AS SedeID,
         q.ven_vendedor_id AS VendedorID, q.ven_moneda AS Moneda, q.ven_incigv AS IncluyeIGV,
         q.ven_cpago_id AS CondicionPagoID, q.ven_subtotal AS SubTotal, q.ven_igv AS IGV, q.Ven_monto AS Total,
         q.ven_FechaVcto AS FechaVencimiento, IFNULL(q.Ven_Observa, '') AS Observacion,
         IFNULL(q.ven_condiciones, '') AS Condiciones, q.ven_estcoti_id AS EstadoID,
         CASE q.ven_estcoti_id WHEN 2 THEN 'VENTA REGISTRADA' WHEN 3 THEN 'COTIZACIÓN' WHEN 4 THEN 'APROBADA'
              WHEN 6 THEN 'ANULADA' WHEN 7 THEN 'RECHAZADA' END AS Estado
  FROM Cotizacion q
  JOIN Clientes c ON c.cli_id = q.ven_cli_id
  WHERE q.ven_id = p_CotizacionID AND q.ven_estcoti_id IS NOT NULL;
END//

DROP PROCEDURE IF EXISTS spDTCotizar_List//
CREATE PROCEDURE spDTCotizar_List(p_CotizacionID INT)
BEGIN
  SELECT d.dtcoti_item AS Item, d.dtcoti_art_id AS ArticuloID, a.art_nombre AS Articulo,
         IFNULL(d.dtcoti_observa, '') AS Observacion, d.dtcoti_cantidad AS Cantidad, d.dtcoti_precio AS Precio,
         d.dtcoti_total AS Total, d.dtcoti_valorunitario AS ValorUnitario, d.dtcoti_subtotal AS SubTotal,
         d.dtcoti_igv AS IGV, d.dtcoti_factor AS Factor, d.dtcoti_descuento AS Descuento,
         d.dtcoti_costounitario AS CostoUnitario, d.dtcoti_costototal AS CostoTotal
  FROM DTCotizacion d
  JOIN Articulos a ON a.art_id = d.dtcoti_art_id
  WHERE d.dtcoti_coti_id = p_CotizacionID
  ORDER BY d.dtcoti_item;
END//

-- FrmCotizacioncorporativa: corporate quotations of a date range; @Cliente ('' = all) matches the
-- client's name or document.
DROP PROCEDURE IF EXISTS spCotizar_Listar//
CREATE PROCEDURE spCotizar_Listar(p_FechaIni DATE, p_FechaFin DATE, p_Cliente VARCHAR(150))
BEGIN
  SELECT q.ven_id AS CotizacionID, CONCAT(q.ven_serie, '-', q.ven_numdoc) AS Numero, q.Ven_Fecha AS Fecha,
         c.cli_doc AS Ruc, c.cli_nombre AS Cliente, q.ven_moneda AS Moneda, q.Ven_monto AS Total,
         CASE q.ven_estcoti_id WHEN 2 THEN 'VENTA REGISTRADA' WHEN 3 THEN 'COTIZACIÓN' WHEN 4 THEN 'APROBADA'
              WHEN 6 THEN 'ANULADA' WHEN 7 THEN 'RECHAZADA' END AS Estado
  FROM Cotizacion q
  JOIN Clientes c ON c.cli_id = q.ven_cli_id
  WHERE q.ven_estcoti_id IS NOT NULL
    AND q.Ven_Fecha >= p_FechaIni AND q.Ven_Fecha < p_FechaFin + INTERVAL 1 DAY
    AND (IFNULL(p_Cliente, '') = '' OR c.cli_nombre LIKE CONCAT('%', p_Cliente, '%') OR c.cli_doc LIKE CONCAT(p_Cliente, '%'))
  ORDER BY q.Ven_Fecha DESC, q.ven_id DESC;
END//

-- State changes of a corporate quotation (FrmCotizacionNew.5).
DROP PROCEDURE IF EXISTS spCotizar_Aprobar//
CREATE PROCEDURE spCotizar_Aprobar(p_CotizacionID BIGINT, p_UsuarioID INT)
BEGIN
  UPDATE Cotizacion SET ven_estcoti_id = 4 WHERE ven_id = p_CotizacionID;
END//

DROP PROCEDURE IF EXISTS spCotizar_Desaprobar//
CREATE PROCEDURE spCotizar_Desaprobar(p_CotizacionID BIGINT, p_UsuarioID INT)
BEGIN
  UPDATE Cotizacion SET ven_estcoti_id = 3 WHERE ven_id = p_CotizacionID;
END//

DROP PROCEDURE IF EXISTS spCotizar_Rechazar//
CREATE PROCEDURE spCotizar_Rechazar(p_CotizacionID BIGINT, p_UsuarioID INT)
BEGIN
  UPDATE Cotizacion SET ven_estcoti_id = 7 WHERE ven_id = p_CotizacionID;
END//

DROP PROCEDURE IF EXISTS spCotizar_Anular//
CREATE PROCEDURE spCotizar_Anular(p_CotizacionID BIGINT, p_UsuarioID INT)
BEGIN
  UPDATE Cotizacion SET ven_estcoti_id = 6 WHERE ven_id = p_CotizacionID;
END//

DELIMITER ;

-- Sales: the corporate-sale list (FrmVentaCorporativa), opening a corporate sale (FrmRegistroVentaNew),
-- the day list of frmcontrolVentas (V_VentasNew), annulling a sale (frmanularventa, frmcontrolVentas),
-- and the remission guide's printed lines and its sending (RepGuiaventa, FrmEnviarGuias_GRT).

-- Payment states of a sale: 1 Pendiente, 3 Cancelado Total (FRMCobranzaVenta).
CREATE TABLE IF NOT EXISTS EstadoPago (
  epago_id INT NOT NULL PRIMARY KEY,
  epago_nombre VARCHAR(50) NOT NULL
);

-- Lines of a corporate sale (spDTVentas_Insert's parameters).
CREATE TABLE IF NOT EXISTS DTVentas (
  dtven_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dtven_ven_id INT NOT NULL,
  dtven_item INT NOT NULL,
  dtven_art_id INT NOT NULL,
  dtven_alm_id INT NULL,
  dtven_cantidad DECIMAL(18,3) NOT NULL DEFAULT 0,
  dtven_precio DECIMAL(18,4) NOT NULL DEFAULT 0,
  dtven_descuento DECIMAL(18,2) NOT NULL DEFAULT 0,
  dtven_valorunitario DECIMAL(18,4) NOT NULL DEFAULT 0,
  dtven_subtotal DECIMAL(18,2) NOT NULL DEFAULT 0,
  dtven_igv DECIMAL(18,2) NOT NULL DEFAULT 0,
  dtven_total DECIMAL(18,2) NOT NULL DEFAULT 0,
  dtven_observacion VARCHAR(200) NOT NULL DEFAULT '',
  dtven_factor DECIMAL(18,4) NOT NULL DEFAULT 1,
  dtven_costounitario DECIMAL(18,4) NOT NULL DEFAULT 0,
  dtven_costototal DECIMAL(18,2) NOT NULL DEFAULT 0,
  KEY (dtven_ven_id)
);

-- Remission guides, in the order of sp_guia_insert's 26 arguments (FRMGuiaDeRemision.vb:291-295).
-- Guia_pesototal takes txtPesototal and Guia_bultos txtBultos.
CREATE TABLE IF NOT EXISTS GuiaVenta (
  Guia_id INT NOT NULL PRIMARY KEY,
  Guia_ven_id INT NOT NULL,
  Guia_serie VARCHAR(10) NOT NULL,
  Guia_nro VARCHAR(20) NOT NULL DEFAULT '0',
  Guia_fechaemision DATETIME NULL,
  Guia_fechatraslado DATETIME NULL,
  Guia_ptopartida VARCHAR(200) NULL,
  Guia_ubigeo_partida INT NULL,
  Guia_ptollegada VARCHAR(200) NULL,
  Guia_ubigeo_llegada INT NULL,
  Guia_vehi_id INT NULL,
  Guia_licencia VARCHAR(30) NULL,
  Guia_certificado VARCHAR(50) NULL,
  Guia_mot_id INT NULL,
  Guia_tipodocventa VARCHAR(50) NULL,
  Guia_transportista VARCHAR(150) NULL,
  Guia_transportistaruc VARCHAR(11) NULL,
  Guia_observacion VARCHAR(500) NULL,
  Guia_detalle VARCHAR(500) NULL,
  Guia_est_id INT NULL,
  Guia_tipodoc_id TINYINT UNSIGNED NULL,   -- TipodocIdent of the driver (SUNAT code: 1 DNI)
  Guia_conddoc VARCHAR(15) NULL,
  Guia_condnombres VARCHAR(100) NULL,
  Guia_condapellidos VARCHAR(100) NULL,
  Guia_pesototal DECIMAL(18,2) NOT NULL DEFAULT 0,
  Guia_bultos DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- Every sale with its names. frmcontrolVentas reads SELECT * by position: 0 id, 1 Fecha, 5 Monto, 7 Cliente.
CREATE OR REPLACE VIEW V_VentasNew AS
SELECT v.ven_id AS id, v.ven_fecha AS Fecha, IFNULL(d.doc_nombre, '') AS Documento, v.ven_serie AS Serie,
       v.ven_numdoc AS NumDoc, v.Ven_monto AS Monto, IFNULL(c.cli_doc, '') AS Ruc, IFNULL(c.cli_nombre, '') AS Cliente,
       IFNULL(e.est_nombre, '') AS Estado, IFNULL(ep.epago_nombre, '') AS EstadoPago,
       IFNULL(c.cli_direccion, '') AS Direccion, IFNULL(v.ven_oc, '') AS OrdenCompra, v.ven_coti_id AS Coti_id,
       IFNULL(cp.cpag_nombre, '') AS Cpago, v.ven_incigv AS IncluyeIgv, IFNULL(u.us_usuario, '') AS Usuario,
       IFNULL(l.Loc_Nombre, '') AS Ven_local, IFNULL(v.ven_NroGuia, '') AS NroGuia,
       IFNULL(v.ven_FechaVcto, '1900-01-01') AS FechaVcto, IFNULL(v.ven_observa, '') AS Observacion
FROM Ventas v
LEFT JOIN Documentos d ON d.doc_id = v.ven_doc_id
LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
LEFT JOIN Estado e ON e.est_id = v.ven_est_id
LEFT JOIN EstadoPago ep ON ep.epago_id = v.ven_epag_id
LEFT JOIN CondicionPago cp ON cp.cpag_id = v.ven_cpago_id
LEFT JOIN Usuarios u ON u.us_id = v.ven_us_id
LEFT JOIN Locales l ON l.loc_id = v.ven_loc_id;

DELIMITER //

-- FrmVentaCorporativa: the corporate sales (those with lines in DTVentas) of a date range.
DROP PROCEDURE IF EXISTS spVentas_Listar//
CREATE PROCEDURE spVentas_Listar(p_FechaDesde DATE, p_FechaHasta DATE)
BEGIN
  SELECT id AS VentaID, Fecha, Documento, Serie, NumDoc, Ruc, Cliente, Cpago AS CondicionPago, Monto, Estado,
         EstadoPago, Usuario
  FROM V_VentasNew
  WHERE Fecha >= p_FechaDesde AND Fecha < p_FechaHasta + INTERVAL 1 DAY
    AND EXISTS (SELECT 1 FROM DTVentas t WHERE t.dtven_ven_id = V_VentasNew.id)
  ORDER BY Fecha, id;
END//

-- FrmRegistroVentaNew.CargarCabecera (EXEC spVentas_Obtener <id>).
DROP PROCEDURE IF EXISTS spVentas_Obtener//
CREATE PROCEDURE spVentas_Obtener(p_ven_id INT)
BEGIN
  SELECT v.ven_id, v.ven_fecha, IFNULL(v.ven_oc, '') AS ven_oc, v.ven_coti_id, v.ven_cli_id,
         IFNULL(c.cli_nombre, '') AS cli_nombre, IFNULL(c.cli_doc, '') AS cli_doc,
         IFNULL(c.cli_direccion, '') AS cli_direccion, v.ven_doc_id, v.ven_serie, v.ven_numdoc, v.ven_loc_id,
         v.ven_cpago_id, v.ven_incigv, IFNULL(v.ven_NroGuia, '') AS ven_NroGuia, v.ven_FechaVcto,
         IFNULL(e.est_nombre, '') AS est_nombre, IFNULL(ep.epago_nombre, '') AS epago_nombre, v.Ven_monto AS ven_monto
  FROM Ventas v
  LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
  LEFT JOIN Estado e ON e.est_id = v.ven_est_id
  LEFT JOIN EstadoPago ep ON ep.epago_id = v.ven_epag_id
  WHERE v.ven_id = p_ven_id;
END//

-- FrmRegistroVentaNew.CargarDetalle (EXEC spDTVentas_Listar <id>).
DROP PROCEDURE IF EXISTS spDTVentas_Listar//
CREATE PROCEDURE spDTVentas_Listar(p_ven_id INT)
BEGIN
  SELECT t.dtven_item, t.dtven_art_id, IFNULL(a.art_codigo, '') AS art_codigo, IFNULL(a.art_nombre, '') AS art_nombre,
         t.dtven_cantidad, t.dtven_precio, t.dtven_total, t.dtven_valorunitario, t.dtven_subtotal, t.dtven_igv,
         t.dtven_factor, t.dtven_costounitario
  FROM DTVentas t
  LEFT JOIN Articulos a ON a.art_id = t.dtven_art_id
  WHERE t.dtven_ven_id = p_ven_id
  ORDER BY t.dtven_item;
END//

-- FrmRegistroVentaNew's combos (LlenarCBO2: column 0 value, column 1 display); spCondicionPago is in cotizacion.sql.
DROP PROCEDURE IF EXISTS spAlmacenes//
CREATE PROCEDURE spAlmacenes()
  SELECT loc_id AS AlmacenID, Loc_Nombre AS Almacen FROM Locales WHERE loc_estado = 'Activo' ORDER BY Loc_Nombre//

DROP PROCEDURE IF EXISTS spTipoDocumento//
CREATE PROCEDURE spTipoDocumento()
  SELECT doc_id AS DocumentoID, doc_nombre AS Documento FROM Documentos WHERE doc_id IN (4, 5, 6, 8) ORDER BY doc_id//

-- frmanularventa and frmcontrolVentas: marks the sale Anulado. For a factura or boleta electrónica it
-- returns the void request (generar_anulacion) to send; for any other document it returns ''.
DROP PROCEDURE IF EXISTS sp_venta_anular//
CREATE PROCEDURE sp_venta_anular(p_ven_id INT)
BEGIN
  UPDATE Ventas SET ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Anulado')
  WHERE ven_id = p_ven_id;
  SELECT CASE WHEN ven_doc_id IN (5, 6) THEN
           JSON_OBJECT('operacion', 'generar_anulacion', 'tipo_de_comprobante', IF(ven_doc_id = 5, 1, 2),
                       'serie', ven_serie, 'numero', CAST(ven_numdoc AS UNSIGNED),
                       'motivo', 'ANULACION DE LA OPERACION', 'codigo_unico', '')
         ELSE '' END AS json
  FROM Ventas WHERE ven_id = p_ven_id;
END//

-- RepGuiaventa (DataSet1.sp_guia_verdatos) and FrmEnviarGuias_GRT: the lines of the guide's sale, from the
-- legacy sale lines (V_Inventario, as FRMGuiaDeRemision.verdetallesguia reads them) and the corporate ones.
DROP PROCEDURE IF EXISTS sp_guia_verdatos//
CREATE PROCEDURE sp_guia_verdatos(p_ven_id INT)
BEGIN
  SELECT Cantidad, Presentacion, Articulo FROM V_Inventario WHERE Doc_id = p_ven_id AND TipoInventario = 'Ventas'
  UNION ALL
  SELECT t.dtven_cantidad, IFNULL(p.pres_nombre, ''), a.art_nombre
  FROM DTVentas t
  JOIN Articulos a ON a.art_id = t.dtven_art_id
  LEFT JOIN Presentacion p ON p.pres_id = a.art_pres_id
  WHERE t.dtven_ven_id = p_ven_id;
END//

-- FrmEnviarGuias_GRT: the guide with its sale's client, the vehicle's plate and the ubigeo codes.
DROP PROCEDURE IF EXISTS spGuia_DatosEnvio//
CREATE PROCEDURE spGuia_DatosEnvio(p_serie VARCHAR(10), p_numero VARCHAR(20))
BEGIN
  SELECT g.Guia_ven_id, g.Guia_fechaemision, g.Guia_fechatraslado, IFNULL(g.Guia_ptopartida, '') AS Partida,
         LPAD(IFNULL(g.Guia_ubigeo_partida, 0), 6, '0') AS UbigeoPartida, IFNULL(g.Guia_ptollegada, '') AS Llegada,
         LPAD(IFNULL(g.Guia_ubigeo_llegada, 0), 6, '0') AS UbigeoLlegada,
         IFNULL((SELECT vehi_placa FROM vehiculos WHERE vehi_id = g.Guia_vehi_id), '') AS Placa,
         IFNULL(g.Guia_licencia, '') AS Licencia, IFNULL(g.Guia_tipodoc_id, 1) AS TipoDocCond,
         IFNULL(g.Guia_conddoc, '') AS NroDocCond, IFNULL(g.Guia_condnombres, '') AS NombreCond,
         IFNULL(g.Guia_condapellidos, '') AS ApellidosCond, IFNULL(g.Guia_observacion, '') AS Observacion,
         g.Guia_pesototal AS PesoTotal, IFNULL(c.cli_doc, '') AS RucCliente, IFNULL(c.cli_nombre, '') AS Cliente,
         IFNULL(c.cli_direccion, '') AS DireccionCliente
  FROM GuiaVenta g
  LEFT JOIN Ventas v ON v.ven_id = g.Guia_ven_id
  LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
  WHERE g.Guia_serie = p_serie AND CAST(g.Guia_nro AS UNSIGNED) = CAST(p_numero AS UNSIGNED);
END//

DELIMITER ;

-- Purchases and purchase orders (FrmCompras, frmlistadoOC, FrmReporteOC, FrmBuscaComprasArt) and the store
-- order lines that Frmguiasdespacho prints. Re-runnable.

-- COMPRAS is the purchase order: oc_id is its number. Columns the list and the report need.

CREATE TABLE IF NOT EXISTS DTOrdenCompra (
  dtoc_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dtoc_oc_id INT NOT NULL,
  dtoc_art_id INT NOT NULL,
  dtoc_cantidad DECIMAL(18,2) NOT NULL DEFAULT 0,
  dtoc_precio DECIMAL(18,4) NOT NULL DEFAULT 0
);

-- Lines of a purchase order (typed DataSetOC, ReporteOC.rdlc).
CREATE OR REPLACE VIEW V_DTOrdenCompra AS
SELECT a.art_nombre AS Articulo, IFNULL(p.pres_nombre, '') AS Presentacion, d.dtoc_cantidad AS Cantidad,
       d.dtoc_precio AS Precio, ROUND(d.dtoc_cantidad * d.dtoc_precio, 2) AS Importe, d.dtoc_oc_id AS Oc_id
FROM DTOrdenCompra d
JOIN Articulos a ON a.art_id = d.dtoc_art_id
LEFT JOIN Presentacion p ON p.pres_id = a.art_pres_id;

-- Header of each purchase order, with the columns frmlistadoOC hands to FrmReporteOC.
CREATE OR REPLACE VIEW V_OrdenCompra AS
SELECT o.oc_id AS Numero, CAST(o.oc_fecha AS DATE) AS FechaOrden, IFNULL(pv.prov_nombre, '') AS Proveedor,
       IFNULL(pv.prov_doc, '') AS RucProv, IFNULL(pv.prov_contacto, '') AS ContactoProv,
       IFNULL(pv.prov_telefono, '') AS TelefonoProv, IFNULL(pv.prov_correo, '') AS Correoprov,
       IFNULL(o.oc_moneda, 'SOLES') AS TipoMoneda,
       IFNULL((SELECT SUM(ROUND(d.dtoc_cantidad * d.dtoc_precio, 2)) FROM DTOrdenCompra d WHERE d.dtoc_oc_id = o.oc_id), 0) AS Monto,
       IFNULL(o.oc_formapago, 'Contado') AS condicionPago, IFNULL(pv.prov_direccion, '') AS DireccionProv,
       IFNULL(o.oc_usuario, '') AS Usuario
FROM COMPRAS o
LEFT JOIN Proveedores pv ON pv.prov_id = o.oc_prov_id;

-- Supplies are bought as articles: ins_id is the art_id.
CREATE OR REPLACE VIEW v_Insumos AS
SELECT a.art_id AS ins_id, a.art_codigo AS Codigo, a.art_nombre AS Nombre, '' AS Color,
       a.art_precioCompra AS PrecioCompra, a.art_stock AS Stock
FROM Articulos a;

DROP PROCEDURE IF EXISTS spCompras_Insert;
DELIMITER //
-- FrmCompras: one purchase with its line; returns the new oc_id.
CREATE PROCEDURE spCompras_Insert(p_fecha DATETIME, p_prov_id INT, p_moneda VARCHAR(10), p_formapago VARCHAR(20),
  p_motivo VARCHAR(200), p_usuario VARCHAR(50), p_art_id INT, p_cantidad DECIMAL(18,2), p_precio DECIMAL(18,4))
BEGIN
  DECLARE v_id INT;
  SELECT IFNULL(MAX(oc_id), 0) + 1 INTO v_id FROM COMPRAS;
  INSERT INTO COMPRAS (oc_id, Oc_estadopago, oc_formapago, oc_motivo, oc_fecha, oc_prov_id, oc_moneda, oc_usuario)
  VALUES (v_id, 'PENDIENTE', p_formapago, p_motivo, p_fecha, p_prov_id, p_moneda, p_usuario);
  INSERT INTO DTOrdenCompra (dtoc_oc_id, dtoc_art_id, dtoc_cantidad, dtoc_precio) VALUES (v_id, p_art_id, p_cantidad, p_precio);
  SELECT v_id;
END //
DELIMITER ;

-- Store order lines (FrmguiaPedido, Frmguiasdespacho). The pick list joins preg_prod_id to Producto, the
-- order screen stores preg_art_id: both are the article.
CREATE TABLE IF NOT EXISTS Preguiadespacho (
  preg_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  preg_MovID INT NOT NULL,
  preg_fecha DATE NULL,
  preg_loc_id INT NULL,
  preg_art_id INT NULL,
  preg_prod_id INT AS (preg_art_id) VIRTUAL,
  preg_SaldoAnt DECIMAL(18,2) NOT NULL DEFAULT 0,
  preg_cantSolicitado DECIMAL(18,2) NOT NULL DEFAULT 0,
  preg_cantEntregada DECIMAL(18,2) NOT NULL DEFAULT 0,
  preg_obs VARCHAR(200) NOT NULL DEFAULT '',
  preg_estado VARCHAR(20) NOT NULL DEFAULT 'Pedido'
);

-- The pick list's product and type names are the article and its class; the class id is the print order.
CREATE OR REPLACE VIEW Producto AS
SELECT art_id AS prod_id, art_nombre AS prod_nombre, art_clas_id AS prod_tipo_id FROM Articulos;

CREATE OR REPLACE VIEW TipoProducto AS
SELECT clas_id AS tipo_id, clas_nombre AS tipo_nombre, clas_id AS tipo_orderprint FROM ClasesArt;


-- E-invoice staging rows that spGeneraFactElectronicaNubeFact fills and FrmventaElectronica/FrmEnvioDocsSunat
-- send, read by position: every value is text, Estado is the ven_id.
CREATE TABLE IF NOT EXISTS NUBEFACT (
  operacion VARCHAR(100) NULL,
  tipo_de_comprobante VARCHAR(100) NULL,
  serie VARCHAR(100) NULL,
  numero VARCHAR(100) NULL,
  sunat_transaction VARCHAR(100) NULL,
  cliente_tipo_de_documento VARCHAR(100) NULL,
  cliente_numero_de_documento VARCHAR(100) NULL,
  cliente_denominacion VARCHAR(250) NULL,
  cliente_direccion VARCHAR(250) NULL,
  cliente_email VARCHAR(100) NULL,
  cliente_email_1 VARCHAR(100) NULL,
  cliente_email_2 VARCHAR(100) NULL,
  fecha_de_emision VARCHAR(100) NULL,
  fecha_de_vencimiento VARCHAR(100) NULL,
  moneda VARCHAR(100) NULL,
  tipo_de_cambio VARCHAR(100) NULL,
  porcentaje_de_igv VARCHAR(100) NULL,
  descuento_global VARCHAR(100) NULL,
  total_descuento VARCHAR(100) NULL,
  total_anticipo VARCHAR(100) NULL,
  total_gravada VARCHAR(100) NULL,
  total_inafecta VARCHAR(100) NULL,
  total_exonerada VARCHAR(100) NULL,
  total_igv VARCHAR(100) NULL,
  total_gratuita VARCHAR(100) NULL,
  total_otros_cargos VARCHAR(100) NULL,
  total VARCHAR(100) NULL,
  percepcion_tipo VARCHAR(100) NULL,
  percepcion_base_imponible VARCHAR(100) NULL,
  total_percepcion VARCHAR(100) NULL,
  total_incluido_percepcion VARCHAR(100) NULL,
  detraccion VARCHAR(100) NULL,
  observaciones VARCHAR(250) NULL,
  documento_que_se_modifica_tipo VARCHAR(100) NULL,
  documento_que_se_modifica_serie VARCHAR(100) NULL,
  documento_que_se_modifica_numero VARCHAR(100) NULL,
  tipo_de_nota_de_credito VARCHAR(100) NULL,
  tipo_de_nota_de_debito VARCHAR(100) NULL,
  enviar_automaticamente_a_la_sunat VARCHAR(100) NULL,
  enviar_automaticamente_al_cliente VARCHAR(100) NULL,
  codigo_unico VARCHAR(100) NULL,
  condiciones_de_pago VARCHAR(250) NULL,
  medio_de_pago VARCHAR(250) NULL,
  placa_vehiculo VARCHAR(100) NULL,
  orden_compra_servicio VARCHAR(100) NULL,
  formato_de_pdf VARCHAR(100) NULL,
  Estado VARCHAR(20) NOT NULL
);

CREATE TABLE IF NOT EXISTS NUBEFACT_ITEMS (
  item VARCHAR(100) NULL,
  unidad_medida VARCHAR(100) NULL,
  codigo_interno VARCHAR(100) NULL,
  descripcion_producto VARCHAR(250) NULL,
  cantidad VARCHAR(100) NULL,
  valor_unitario VARCHAR(100) NULL,
  precio_unitario VARCHAR(100) NULL,
  descuento_antesdimpuesto VARCHAR(100) NULL,
  subtotal VARCHAR(100) NULL,
  tipo_igv VARCHAR(100) NULL,
  total_igv VARCHAR(100) NULL,
  total_linea VARCHAR(100) NULL,
  anticipo VARCHAR(100) NULL,
  serie_anticipo VARCHAR(100) NULL,
  numero_anticipo VARCHAR(100) NULL,
  codigo_sunat VARCHAR(100) NULL,
  Estado VARCHAR(20) NOT NULL
);

-- Stock objects: movement lines (Inventario), movement headers (MovInventario), store orders, warehouse
-- balances, for FrmMovInventario, FrmAsignacionArticulos, FrmTransferencias, frmPedidosyTraslados,
-- FrmguiaPedido, Frmguiasdespacho and the sale-line lookups. Re-runnable.

-- Movement lines, also the legacy sale lines (tipo 2, inv_Doc_id = ven_id). inv_Doc_id is the ven_id,
-- movinv_id or ninv_id of the line's type; inv_alm_id the warehouse (Locales).
CREATE TABLE IF NOT EXISTS Inventario (
  inv_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  inv_fecha DATETIME NOT NULL,
  inv_tipoInv_id INT NOT NULL,
  inv_Doc_id INT NOT NULL,
  inv_art_id INT NOT NULL,
  inv_cantidad DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_precio DECIMAL(18,4) NOT NULL DEFAULT 0,
  inv_alm_id INT NULL,
  inv_area_id INT NULL,
  inv_cc_id INT NULL,
  KEY (inv_Doc_id, inv_tipoInv_id),
  KEY (inv_art_id)
);

-- Lines with the article; prices include IGV, PreciosinIgv/subtotal take it out.
CREATE OR REPLACE VIEW V_Inventario AS
SELECT i.inv_id, i.inv_art_id AS art_id, a.art_nombre AS Articulo, i.inv_cantidad AS Cantidad, i.inv_precio AS Precio,
       ROUND(i.inv_cantidad * i.inv_precio, 2) AS Importe, i.inv_precio / 1.18 AS PreciosinIgv,
       i.inv_cantidad * i.inv_precio / 1.18 AS subtotal, IFNULL(p.pres_nombre, '') AS Presentacion,
       i.inv_Doc_id AS Doc_id, t.TipoInv_Nombre AS TipoInventario, i.inv_tipoInv_id AS TipoInv_Id
FROM Inventario i
JOIN Articulos a ON a.art_id = i.inv_art_id
LEFT JOIN Presentacion p ON p.pres_id = a.art_pres_id
LEFT JOIN TipoInventario t ON t.TipoInv_id = i.inv_tipoInv_id;

-- Stock per article and warehouse; sald_costo is the last entry cost there.
CREATE TABLE IF NOT EXISTS SaldoArticulo (
  sald_art_id INT NOT NULL,
  sald_alm_id INT NOT NULL,
  sald_cantidad DECIMAL(18,2) NOT NULL DEFAULT 0,
  sald_costo DECIMAL(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (sald_art_id, sald_alm_id)
);


CREATE OR REPLACE VIEW vw_SaldoArticuloDisponible AS
SELECT sald_art_id AS sald_Art_id, sald_alm_id, sald_cantidad AS sald_Disponible FROM SaldoArticulo;

-- Every line moves the stock by its type's direction (TipoInv_Mov 2 = out): the article's total and,
-- when the line has a warehouse, that warehouse's balance. Deleting a line undoes it, so the screens
-- that delete and rewrite a document's lines keep the stock right.
DELIMITER //
CREATE OR REPLACE TRIGGER Inventario_stock_ins AFTER INSERT ON Inventario FOR EACH ROW
BEGIN
  DECLARE v DECIMAL(18,2) DEFAULT NEW.inv_cantidad *
    IF((SELECT TipoInv_Mov FROM TipoInventario WHERE TipoInv_id = NEW.inv_tipoInv_id) = 2, -1, 1);
  UPDATE Articulos SET art_stock = art_stock + v WHERE art_id = NEW.inv_art_id;
  IF NEW.inv_alm_id IS NOT NULL THEN
    INSERT INTO SaldoArticulo (sald_art_id, sald_alm_id, sald_cantidad) VALUES (NEW.inv_art_id, NEW.inv_alm_id, v)
    ON DUPLICATE KEY UPDATE sald_cantidad = sald_cantidad + v;
  END IF;
END//

CREATE OR REPLACE TRIGGER Inventario_stock_del AFTER DELETE ON Inventario FOR EACH ROW
BEGIN
  DECLARE v DECIMAL(18,2) DEFAULT OLD.inv_cantidad *
    IF((SELECT TipoInv_Mov FROM TipoInventario WHERE TipoInv_id = OLD.inv_tipoInv_id) = 2, -1, 1);
  UPDATE Articulos SET art_stock = art_stock - v WHERE art_id = OLD.inv_art_id;
  UPDATE SaldoArticulo SET sald_cantidad = sald_cantidad - v WHERE sald_art_id = OLD.inv_art_id AND sald_alm_id = OLD.inv_alm_id;
END//
DELIMITER ;

-- Movement headers. movinv_tipoinv_id is the motive (TipoInventario), movinv_tipodoc_id 13 'Guia Traslado';
-- movinv_ot_id 0 means no work order. Store orders (motive 'Pedido') go from movinv_almO_id to movinv_almD_id.
CREATE TABLE IF NOT EXISTS MovInventario (
  movinv_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  movinv_fecha DATETIME NOT NULL,
  movinv_tipoinv_id INT NOT NULL,
  movinv_tipodoc_id INT NULL,
  movinv_numdoc VARCHAR(30) NOT NULL DEFAULT '',
  movinv_ot_id INT NULL,
  movinv_cc_id INT NULL,
  movinv_almO_id INT NULL,
  movinv_almD_id INT NULL,
  movinv_resp_id INT NULL,
  movinv_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  movinv_usuario VARCHAR(50) NOT NULL DEFAULT '',
  movinv_local VARCHAR(100) NOT NULL DEFAULT '',
  movinv_estado VARCHAR(20) NOT NULL DEFAULT 'Activo',
  movinv_observa VARCHAR(300) NOT NULL DEFAULT '',
  movinv_area_id INT NULL
);

CREATE OR REPLACE VIEW V_MovInventario AS
SELECT m.movinv_id, m.movinv_fecha AS Fecha, t.TipoInv_Nombre AS Motivo, m.movinv_numdoc AS Numdoc,
       IFNULL(o.Loc_Nombre, '') AS Origen, IFNULL(d.Loc_Nombre, '') AS Destino, IFNULL(c.cc_nombre, '') AS CCosto,
       m.movinv_observa AS observa, m.movinv_estado AS Estado, m.movinv_tipoinv_id AS TipoInvID,
       t.TipoInv_Mov AS NroMov, NULLIF(m.movinv_ot_id, 0) AS NroOt
FROM MovInventario m
JOIN TipoInventario t ON t.TipoInv_id = m.movinv_tipoinv_id
LEFT JOIN Locales o ON o.loc_id = m.movinv_almO_id
LEFT JOIN Locales d ON d.loc_id = m.movinv_almD_id
LEFT JOIN CCostos c ON c.cc_id = m.movinv_cc_id;

-- Article families of the store orders: the article classes.
CREATE OR REPLACE VIEW FamiliaArt AS
SELECT clas_id AS fam_id, clas_nombre AS fam_Nombre FROM ClasesArt;

-- Inventario2020's count sheet: one row per article (inv_id = art_id), quantities per store, office, warehouse.
CREATE TABLE IF NOT EXISTS InventarioVigente (
  inv_id INT NOT NULL PRIMARY KEY,
  inv_tda01 DECIMAL(18,2) NOT NULL DEFAULT 0, inv_tda02 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_tda03 DECIMAL(18,2) NOT NULL DEFAULT 0, inv_tda04 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_tda05 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_of01 DECIMAL(18,2) NOT NULL DEFAULT 0, inv_of02 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_of03 DECIMAL(18,2) NOT NULL DEFAULT 0, inv_of04 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_of05 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_alm01 DECIMAL(18,2) NOT NULL DEFAULT 0, inv_alm02 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_alm03 DECIMAL(18,2) NOT NULL DEFAULT 0, inv_alm04 DECIMAL(18,2) NOT NULL DEFAULT 0,
  inv_alm05 DECIMAL(18,2) NOT NULL DEFAULT 0
);

CREATE OR REPLACE VIEW v_InventarioVigente AS
SELECT v.inv_id, a.art_nombre AS Articulo, IFNULL(e.est_nombre, '') AS Estado,
       v.inv_tda01, v.inv_tda02, v.inv_tda03, v.inv_tda04, v.inv_tda05,
       v.inv_of01, v.inv_of02, v.inv_of03, v.inv_of04, v.inv_of05,
       v.inv_alm01, v.inv_alm02, v.inv_alm03, v.inv_alm04, v.inv_alm05,
       v.inv_tda01 + v.inv_tda02 + v.inv_tda03 + v.inv_tda04 + v.inv_tda05 AS tottda,
       v.inv_of01 + v.inv_of02 + v.inv_of03 + v.inv_of04 + v.inv_of05 AS totof,
       v.inv_alm01 + v.inv_alm02 + v.inv_alm03 + v.inv_alm04 + v.inv_alm05 AS totalm,
       v.inv_tda01 + v.inv_tda02 + v.inv_tda03 + v.inv_tda04 + v.inv_tda05 + v.inv_of01 + v.inv_of02 + v.inv_of03
       + v.inv_of04 + v.inv_of05 + v.inv_alm01 + v.inv_alm02 + v.inv_alm03 + v.inv_alm04 + v.inv_alm05 AS TotGen
FROM InventarioVigente v
JOIN Articulos a ON a.art_id = v.inv_id
LEFT JOIN Estado e ON e.est_id = a.art_est_id;


DELIMITER //

DROP PROCEDURE IF EXISTS spMovInventario_insert//
CREATE PROCEDURE spMovInventario_insert(p_fecha DATETIME, p_motivo_id INT, p_tipodoc_id INT, p_numdoc VARCHAR(30),
  p_ot_id INT, p_cc_id INT, p_almO_id INT, p_almD_id INT, p_resp_id INT, p_monto DECIMAL(18,2), p_usuario VARCHAR(50),
  p_local VARCHAR(100), p_estado VARCHAR(20), p_observa VARCHAR(300), p_area_id INT)
BEGIN
  INSERT INTO MovInventario (movinv_fecha, movinv_tipoinv_id, movinv_tipodoc_id, movinv_numdoc, movinv_ot_id, movinv_cc_id,
         movinv_almO_id, movinv_almD_id, movinv_resp_id, movinv_monto, movinv_usuario, movinv_local, movinv_estado,
         movinv_observa, movinv_area_id)
  VALUES (p_fecha, p_motivo_id, p_tipodoc_id, IFNULL(p_numdoc, ''), p_ot_id, p_cc_id, NULLIF(p_almO_id, 0), NULLIF(p_almD_id, 0),
          p_resp_id, IFNULL(p_monto, 0), IFNULL(p_usuario, ''), IFNULL(p_local, ''), IFNULL(p_estado, 'Activo'),
          IFNULL(p_observa, ''), p_area_id);
  SELECT LAST_INSERT_ID() AS movinv_id;
END//

DROP PROCEDURE IF EXISTS spMovInventario_update//
CREATE PROCEDURE spMovInventario_update(p_id INT, p_fecha DATETIME, p_motivo_id INT, p_tipodoc_id INT, p_numdoc VARCHAR(30),
  p_ot_id INT, p_cc_id INT, p_almO_id INT, p_almD_id INT, p_resp_id INT, p_monto DECIMAL(18,2), p_usuario VARCHAR(50),
  p_local VARCHAR(100), p_estado VARCHAR(20), p_observa VARCHAR(300), p_area_id INT)
  UPDATE MovInventario SET movinv_fecha = p_fecha, movinv_tipoinv_id = p_motivo_id, movinv_tipodoc_id = p_tipodoc_id,
         movinv_numdoc = IFNULL(p_numdoc, ''), movinv_ot_id = p_ot_id, movinv_cc_id = p_cc_id,
         movinv_almO_id = NULLIF(p_almO_id, 0), movinv_almD_id = NULLIF(p_almD_id, 0), movinv_resp_id = p_resp_id,
         movinv_monto = IFNULL(p_monto, 0), movinv_usuario = IFNULL(p_usuario, ''), movinv_local = IFNULL(p_local, ''),
         movinv_estado = IFNULL(p_estado, 'Activo'), movinv_observa = IFNULL(p_observa, ''), movinv_area_id = p_area_id
  WHERE movinv_id = p_id//

-- A line of a sale (type 2: doc = ven_id, warehouse = the sale's store), of a manual movement (doc = movinv_id
-- of that type, warehouse = its origin) or of a physical count (doc = ninv_id, no warehouse).
DROP PROCEDURE IF EXISTS sp_inventario_nuevo//
CREATE PROCEDURE sp_inventario_nuevo(p_doc_id INT, p_fecha DATETIME, p_tipoinv_id INT, p_art_id INT,
  p_cantidad DECIMAL(18,2), p_precio DECIMAL(18,4))
  INSERT INTO Inventario (inv_fecha, inv_tipoInv_id, inv_Doc_id, inv_art_id, inv_cantidad, inv_precio, inv_alm_id)
  VALUES (p_fecha, p_tipoinv_id, p_doc_id, p_art_id, p_cantidad, p_precio,
          IF(p_tipoinv_id = 2, (SELECT ven_loc_id FROM Ventas WHERE ven_id = p_doc_id),
             (SELECT movinv_almO_id FROM MovInventario WHERE movinv_id = p_doc_id AND movinv_tipoinv_id = p_tipoinv_id)))//

-- An entry line of a movement at its warehouse; a cost above 0 becomes the article's and the warehouse's cost.
DROP PROCEDURE IF EXISTS sp_inventario_compras//
CREATE PROCEDURE sp_inventario_compras(p_doc_id INT, p_fecha DATETIME, p_tipoinv_id INT, p_art_id INT,
  p_cantidad DECIMAL(18,2), p_costo DECIMAL(18,4))
BEGIN
  DECLARE v_alm INT DEFAULT (SELECT movinv_almO_id FROM MovInventario WHERE movinv_id = p_doc_id);
  INSERT INTO Inventario (inv_fecha, inv_tipoInv_id, inv_Doc_id, inv_art_id, inv_cantidad, inv_precio, inv_alm_id)
  VALUES (p_fecha, p_tipoinv_id, p_doc_id, p_art_id, p_cantidad, p_costo, v_alm);
  IF p_costo > 0 THEN
    UPDATE Articulos SET art_precioCompra = p_costo WHERE art_id = p_art_id;
    UPDATE SaldoArticulo SET sald_costo = p_costo WHERE sald_art_id = p_art_id AND sald_alm_id = v_alm;
  END IF;
END//

DROP PROCEDURE IF EXISTS spInventario_insert//
CREATE PROCEDURE spInventario_insert(p_alm_id INT, p_doc_id INT, p_fecha DATETIME, p_tpinv_id INT, p_art_id INT,
  p_cant DECIMAL(18,2), p_precio DECIMAL(18,4), p_area_id INT, p_cc_id INT)
  INSERT INTO Inventario (inv_fecha, inv_tipoInv_id, inv_Doc_id, inv_art_id, inv_cantidad, inv_precio, inv_alm_id, inv_area_id, inv_cc_id)
  VALUES (p_fecha, p_tpinv_id, p_doc_id, p_art_id, p_cant, p_precio, NULLIF(p_alm_id, 0), p_area_id, p_cc_id)//

-- A transfer line: out of the origin (type 'Transferencia', the one listed with the movement) and into the
-- destination (the entry type of the same grouping), both on the movement.
DROP PROCEDURE IF EXISTS sp_inventario_traslado//
CREATE PROCEDURE sp_inventario_traslado(p_movID INT, p_fec DATETIME, p_art_id INT, p_cant DECIMAL(18,2),
  p_precio DECIMAL(18,4), p_almO_id INT, p_almD_id INT, p_kard_id INT)
BEGIN
  INSERT INTO Inventario (inv_fecha, inv_tipoInv_id, inv_Doc_id, inv_art_id, inv_cantidad, inv_precio, inv_alm_id)
  SELECT p_fec, TipoInv_id, p_movID, p_art_id, p_cant, p_precio, IF(TipoInv_Mov = 2, p_almO_id, p_almD_id)
  FROM TipoInventario WHERE agrupacion = 'Transferencia' ORDER BY TipoInv_Mov DESC;
END//

-- Store orders (FrmguiaPedido, Frmguiasdespacho).
DROP PROCEDURE IF EXISTS spArticulosxFamilia//
CREATE PROCEDURE spArticulosxFamilia(p_familia VARCHAR(100))
  SELECT CONCAT(a.art_nombre, '|', a.art_id) AS Articulo
  FROM Articulos a JOIN FamiliaArt f ON f.fam_id = a.art_clas_id
  WHERE f.fam_Nombre = p_familia AND a.art_est_id = 1 ORDER BY a.art_nombre//

-- The order's lines, of one family or of all when the family is the text 'Null'.
DROP PROCEDURE IF EXISTS spArticulosPreGuiaDespacho//
CREATE PROCEDURE spArticulosPreGuiaDespacho(p_MovID INT, p_familia VARCHAR(100))
  SELECT g.preg_id AS Preg_id, a.art_nombre AS Articulo, g.preg_SaldoAnt AS SaldoAnt, IFNULL(u.unim_ncorto, '') AS UM,
         g.preg_cantSolicitado AS CantSol, g.preg_obs AS Observacion, g.preg_cantEntregada AS CantEntregada,
         g.preg_estado AS Estado
  FROM Preguiadespacho g
  JOIN Articulos a ON a.art_id = g.preg_art_id
  LEFT JOIN UnidadMedida u ON u.unim_id = a.art_um_id
  LEFT JOIN FamiliaArt f ON f.fam_id = a.art_clas_id
  WHERE g.preg_MovID = p_MovID AND (p_familia = 'Null' OR f.fam_Nombre = p_familia)
  ORDER BY a.art_nombre//

-- Adds a requested article to the order with the store's balance at that moment.
DROP PROCEDURE IF EXISTS spPreguia_Insert//
CREATE PROCEDURE spPreguia_Insert(p_MovId INT, p_Fecha DATE, p_LocId INT, p_ArtId INT, p_CantSolicitado DECIMAL(18,2))
  INSERT INTO Preguiadespacho (preg_MovID, preg_fecha, preg_loc_id, preg_art_id, preg_SaldoAnt, preg_cantSolicitado)
  VALUES (p_MovId, p_Fecha, p_LocId, p_ArtId,
          IFNULL((SELECT sald_cantidad FROM SaldoArticulo WHERE sald_art_id = p_ArtId AND sald_alm_id = p_LocId), 0),
          p_CantSolicitado)//

-- Mode 2 (dispatch, Frmguiasdespacho): the lines given a delivered quantity ('Programado') leave the origin
-- warehouse as a transfer and become 'Atendido'. Mode 1 (receipt, FrmguiaPedido): the 'Atendido' lines enter
-- the ordering store as 'Pedido'.
DROP PROCEDURE IF EXISTS sp_InsertarInventarioxPedidoAlmacen//
CREATE PROCEDURE sp_InsertarInventarioxPedidoAlmacen(p_MovID INT, p_modo INT)
BEGIN
  -- The lines take the article's cost afterwards: a statement that inserts lines cannot read Articulos,
  -- which the stock trigger updates.
  DECLARE v_tipo INT DEFAULT IF(p_modo = 2,
    (SELECT TipoInv_id FROM TipoInventario WHERE agrupacion = 'Transferencia' AND TipoInv_Mov = 2 LIMIT 1),
    (SELECT movinv_tipoinv_id FROM MovInventario WHERE movinv_id = p_MovID));
  INSERT INTO Inventario (inv_fecha, inv_tipoInv_id, inv_Doc_id, inv_art_id, inv_cantidad, inv_precio, inv_alm_id)
  SELECT NOW(), v_tipo, p_MovID, g.preg_art_id, g.preg_cantEntregada, 0,
         IF(p_modo = 2, m.movinv_almO_id, IFNULL(m.movinv_almD_id, g.preg_loc_id))
  FROM Preguiadespacho g JOIN MovInventario m ON m.movinv_id = g.preg_MovID
  WHERE g.preg_MovID = p_MovID AND g.preg_estado = IF(p_modo = 2, 'Programado', 'Atendido') AND g.preg_cantEntregada > 0;
  UPDATE Inventario i JOIN Articulos a ON a.art_id = i.inv_art_id SET i.inv_precio = a.art_precioCompra
  WHERE i.inv_Doc_id = p_MovID AND i.inv_tipoInv_id = v_tipo AND i.inv_precio = 0;
  IF p_modo = 2 THEN
    UPDATE Preguiadespacho SET preg_estado = 'Atendido' WHERE preg_MovID = p_MovID AND preg_estado = 'Programado';
  END IF;
END//

-- Stock lookups shared by the sales and quotation screens.
DROP PROCEDURE IF EXISTS spSaldoArt//
CREATE PROCEDURE spSaldoArt(p_art_id INT)
  SELECT art_nombre AS Articulo, art_precioventa AS PrecioVenta, art_precioventamayor AS PrecioVentaMayor, art_stock AS Stock
  FROM Articulos WHERE art_id = p_art_id//

DROP PROCEDURE IF EXISTS spSaldoArticuloDisponible//
CREATE PROCEDURE spSaldoArticuloDisponible(p_ArticuloID INT, p_AlmacenID INT)
  SELECT s.sald_alm_id AS AlmacenID, l.Loc_Nombre AS Almacen, s.sald_art_id AS ArtID, a.art_nombre AS Articulo,
         s.sald_cantidad AS Disponible
  FROM SaldoArticulo s JOIN Locales l ON l.loc_id = s.sald_alm_id JOIN Articulos a ON a.art_id = s.sald_art_id
  WHERE s.sald_art_id = p_ArticuloID AND (p_AlmacenID IS NULL OR s.sald_alm_id = p_AlmacenID)
  ORDER BY l.Loc_Nombre//

DELIMITER ;

-- Sales, collections, quotations and their lists: the point of sale (FRMGeneracionTiket, FrmventaElectronica),
-- collections (FRMCobranzaVenta, FrmLiquidacion, FrmControlfacturasvb), the remission guide (FRMGuiaDeRemision),
-- credit notes (FrmNotaCredito), the legacy quotations (FrmNuevacotizacion, frmCotizacion), supplier accounts
-- (frmCuentaproveedor) and the corporate sale's save path (FrmRegistroVentaNew). Re-runnable.

-- Payments. cob_id comes from the program (top 1 ... desc + 1) or, in the 7-argument call of the
-- points of sale, from sp_cobranza_nuevo. cob_estadoFact: 'TXT', then the QR text or the OSE's error.
CREATE TABLE IF NOT EXISTS Cobranza (
  cob_id INT NOT NULL PRIMARY KEY,
  cob_fecha DATETIME NOT NULL,
  cob_ven_id INT NOT NULL,
  cob_monto DECIMAL(18,2) NOT NULL DEFAULT 0,
  cob_fpago_id INT NULL,
  cob_detalle VARCHAR(200) NULL,
  cob_estado VARCHAR(10) NOT NULL DEFAULT '1',
  cob_us_id INT NULL,
  cob_estadoFact LONGTEXT NULL,
  cob_FechaReg DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (cob_ven_id)
);

-- Kardex lines: the points of sale stamp 'serie-numero' on the sale's rows (kard_docES_id = ven_id) once it is
-- numbered. No procedure of these screens writes rows here.
CREATE TABLE IF NOT EXISTS Kardex (
  kard_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  kard_fecha DATETIME NULL,
  kard_tipoinv_id INT NOT NULL,
  kard_docES_id INT NOT NULL,
  kard_numdoc VARCHAR(30) NOT NULL DEFAULT '',
  kard_art_id INT NULL,
  kard_cantidad DECIMAL(18,2) NOT NULL DEFAULT 0,
  KEY (kard_docES_id)
);

-- Reasons for a remission guide (SUNAT catalogue 20) and identity document types of its driver.
CREATE TABLE IF NOT EXISTS MotivoTraslado (
  mot_id INT NOT NULL PRIMARY KEY,
  mot_nombre VARCHAR(100) NOT NULL
);


-- tipodoc_id is the SUNAT code (read into a Byte).
CREATE TABLE IF NOT EXISTS TipodocIdent (
  tipodoc_id TINYINT UNSIGNED NOT NULL PRIMARY KEY,
  tipoDoc_ncorto VARCHAR(10) NOT NULL,
  tipodoc_nombre VARCHAR(60) NOT NULL DEFAULT ''
);


-- Lines of the credit note's text file for the OSE (spGeneraNotaCredito): a cell 'FIN' ends a line,
-- Estado is the nc_id.
CREATE TABLE IF NOT EXISTS TSunatNC (
  C0 VARCHAR(500) NULL, C1 VARCHAR(500) NULL, C2 VARCHAR(500) NULL, C3 VARCHAR(500) NULL, C4 VARCHAR(500) NULL,
  C5 VARCHAR(500) NULL, C6 VARCHAR(500) NULL, C7 VARCHAR(500) NULL, C8 VARCHAR(500) NULL, C9 VARCHAR(500) NULL,
  C10 VARCHAR(500) NULL, C11 VARCHAR(500) NULL, C12 VARCHAR(500) NULL, C13 VARCHAR(500) NULL, C14 VARCHAR(500) NULL,
  C15 VARCHAR(500) NULL, C16 VARCHAR(500) NULL, C17 VARCHAR(500) NULL, C18 VARCHAR(500) NULL, C19 VARCHAR(500) NULL,
  C20 VARCHAR(500) NULL, C21 VARCHAR(500) NULL, C22 VARCHAR(500) NULL, C23 VARCHAR(500) NULL, C24 VARCHAR(500) NULL,
  C25 VARCHAR(500) NULL, C26 VARCHAR(500) NULL, C27 VARCHAR(500) NULL, C28 VARCHAR(500) NULL, C29 VARCHAR(500) NULL,
  Estado VARCHAR(20) NOT NULL
);

-- One row per sale with its last payment (FRMCobranzaVenta reads columns 2-11 of this list by position;
-- FrmLiquidacion sums the paid ones by day and document type). Estado is the payment state too.
CREATE OR REPLACE VIEW V_Cobranza AS
SELECT v.ven_id AS id, v.ven_fecha AS FechaVenta, c.cob_fecha AS FechaPago, IFNULL(d.doc_nombre, '') AS Documento,
       v.ven_serie AS Serie, v.ven_numdoc AS NumDoc, v.Ven_monto AS Monto,
       IFNULL((SELECT SUM(x.cob_monto) FROM Cobranza x WHERE x.cob_ven_id = v.ven_id), 0) AS MontoCobrado,
       IFNULL(f.fpago_nombre, '') AS FormaPago, IFNULL(ep.epago_nombre, '') AS EstadoPago,
       IFNULL(c.cob_detalle, '') AS DetallePago, IFNULL(cl.cli_doc, '') AS Ruc, v.ven_id,
       IFNULL(d.doc_nombre, '') AS TipoDocumento, IFNULL(ep.epago_nombre, '') AS Estado
FROM Ventas v
LEFT JOIN Cobranza c ON c.cob_id = (SELECT MAX(y.cob_id) FROM Cobranza y WHERE y.cob_ven_id = v.ven_id)
LEFT JOIN Documentos d ON d.doc_id = v.ven_doc_id
LEFT JOIN FormaPago f ON f.fpago_id = c.cob_fpago_id
LEFT JOIN EstadoPago ep ON ep.epago_id = v.ven_epag_id
LEFT JOIN Clientes cl ON cl.cli_id = v.ven_cli_id;

-- One row per payment with its sale (FrmControlfacturasvb, FrmLiquidacion). Estado is the sale's state
-- when it was annulled ('Anulado...'), else the payment state ('Cancelado Total').
CREATE OR REPLACE VIEW V_CobranzaNueva AS
SELECT v.ven_id, v.ven_fecha AS FechaEmision, IFNULL(cl.cli_nombre, '') AS RazonSocial, v.ven_serie AS Serie,
       v.ven_numdoc AS Correlativo, v.Ven_monto AS Monto,
       CASE WHEN CHAR_LENGTH(cl.cli_doc) = 11 THEN 'RUC' ELSE 'DNI' END AS TipoDocCliente,
       IFNULL(cl.cli_doc, '') AS NroRuc_Dni,
       CASE WHEN e.est_nombre LIKE 'Anulado%' THEN e.est_nombre ELSE IFNULL(ep.epago_nombre, '') END AS Estado,
       IFNULL(c.cob_estadoFact, '') AS EstadoFact, c.cob_id AS NroControl, c.cob_fecha AS FechaPago,
       IFNULL(u.us_coperaciones, '') AS Coperaciones, c.cob_FechaReg, IFNULL(u.us_usuario, '') AS usuario
FROM Cobranza c
JOIN Ventas v ON v.ven_id = c.cob_ven_id
LEFT JOIN Clientes cl ON cl.cli_id = v.ven_cli_id
LEFT JOIN Estado e ON e.est_id = v.ven_est_id
LEFT JOIN EstadoPago ep ON ep.epago_id = v.ven_epag_id
LEFT JOIN Usuarios u ON u.us_id = c.cob_us_id;

-- A supplier's bank accounts (frmCuentaproveedor; FrmRegPagos looks them up by Ruc).
CREATE OR REPLACE VIEW V_CuentaProv AS
SELECT cp.cp_id, IFNULL(b.ban_nombre, '') AS Banco, IFNULL(t.tpc_nombre, '') AS TipoCuenta,
       cp.cp_numerocuenta AS NumCuenta, cp.cp_titular AS Titular, cp.cp_principal AS Principal,
       cp.cp_estado AS Estado, cp.cp_prov_id AS Prov_id, IFNULL(p.prov_doc, '') AS Ruc
FROM CuentaProv cp
LEFT JOIN Bancos b ON b.ban_id = cp.cp_ban_id
LEFT JOIN TiposCuenta t ON t.tpc_id = cp.cp_tpc_id
LEFT JOIN Proveedores p ON p.prov_id = cp.cp_prov_id;

-- Credit notes with the sale they modify (FrmNotaCredito).
CREATE OR REPLACE VIEW V_NotaCredito AS
SELECT n.nc_id, n.nc_feha AS FechaEmi, n.nc_serie AS SerieNC, n.nc_numero AS NumNC, v.ven_serie AS SerieDoc,
       v.ven_numdoc AS NumDoc, IFNULL(c.cli_nombre, '') AS Cliente, IFNULL(c.cli_doc, '') AS rucCli,
       n.nc_monto AS Total, v.ven_fecha AS FechaFact, v.ven_id, n.nc_estado AS Estado
FROM NotaCredito n
JOIN Ventas v ON v.ven_id = n.NC_VEN_ID
LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id;

DELIMITER //

-- Points of sale: a pending sale header (state 'Pendiente de Pago', payment 'Pendiente'); returns its ven_id.
-- @fec comes as 'yyyyMMdd HH:mm:ss' text.
DROP PROCEDURE IF EXISTS spVentasPOS_Insert//
CREATE PROCEDURE spVentasPOS_Insert(p_fec VARCHAR(30), p_tpdoc_id INT, p_serie VARCHAR(10), p_numdoc VARCHAR(20),
  p_cli_id INT, p_monto DECIMAL(18,2), p_us_id INT, p_loc_id INT)
BEGIN
  DECLARE v_id INT;
  SELECT IFNULL(MAX(ven_id), 0) + 1 INTO v_id FROM Ventas;
  INSERT INTO Ventas (ven_id, ven_fecha, ven_doc_id, ven_serie, ven_numdoc, ven_cli_id, Ven_monto, ven_us_id, ven_loc_id,
         ven_cpago_id, ven_epag_id, ven_est_id, ven_incigv)
  VALUES (v_id, STR_TO_DATE(p_fec, '%Y%m%d %H:%i:%s'), p_tpdoc_id, IFNULL(p_serie, ''), IFNULL(p_numdoc, ''), p_cli_id,
         IFNULL(p_monto, 0), p_us_id, p_loc_id, 1, 1, 13, 1);
  SELECT v_id;
END//

-- Points of sale: drops a pending sale with its lines.
DROP PROCEDURE IF EXISTS sp_venta_delete//
CREATE PROCEDURE sp_venta_delete(p_ven_id INT)
BEGIN
  DELETE FROM Inventario WHERE inv_tipoInv_id = 2 AND inv_Doc_id = p_ven_id;
  DELETE FROM Ventas WHERE ven_id = p_ven_id;
END//

-- A payment. Two argument lists reach it: FRMCobranzaVenta sends 8 (cob_id, fecha, ven_id, monto, fpago_id,
-- detalle, estado, us_id); the points of sale send 7, without the id (fecha first), which then comes from here.
DROP PROCEDURE IF EXISTS sp_cobranza_nuevo//
CREATE PROCEDURE sp_cobranza_nuevo(p_1 VARCHAR(30), p_2 VARCHAR(30), p_3 VARCHAR(30), p_4 VARCHAR(30),
  p_5 VARCHAR(200), p_6 VARCHAR(200), p_7 VARCHAR(10), p_8 VARCHAR(10))
BEGIN
  IF p_1 REGEXP '^[0-9]+$' THEN
    INSERT INTO Cobranza (cob_id, cob_fecha, cob_ven_id, cob_monto, cob_fpago_id, cob_detalle, cob_estado, cob_us_id)
    VALUES (p_1, p_2, p_3, p_4, p_5, p_6, p_7, p_8);
  ELSE
    INSERT INTO Cobranza (cob_id, cob_fecha, cob_ven_id, cob_monto, cob_fpago_id, cob_detalle, cob_estado, cob_us_id)
    SELECT IFNULL(MAX(cob_id), 0) + 1, p_1, p_2, p_3, p_4, p_5, p_6, p_7 FROM Cobranza;
  END IF;
END//

-- FrmLiquidacion: articles sold from a warehouse on a day (legacy lines in Inventario, corporate ones in DTVentas).
DROP PROCEDURE IF EXISTS spArticulosVendidos//
CREATE PROCEDURE spArticulosVendidos(p_alm_id INT, p_fecha DATE)
BEGIN
  SELECT a.art_nombre AS Articulo, SUM(l.cantidad) AS Cantidad
  FROM (SELECT i.inv_Doc_id AS ven_id, i.inv_art_id AS art_id, i.inv_cantidad AS cantidad
        FROM Inventario i WHERE i.inv_tipoInv_id = 2
        UNION ALL
        SELECT t.dtven_ven_id, t.dtven_art_id, t.dtven_cantidad FROM DTVentas t) l
  JOIN Ventas v ON v.ven_id = l.ven_id
  JOIN Articulos a ON a.art_id = l.art_id
  LEFT JOIN Estado e ON e.est_id = v.ven_est_id
  WHERE v.ven_loc_id = p_alm_id AND v.ven_fecha >= p_fecha AND v.ven_fecha < p_fecha + INTERVAL 1 DAY
    AND IFNULL(e.est_nombre, '') NOT LIKE 'Anulado%'
  GROUP BY a.art_id, a.art_nombre
  ORDER BY a.art_nombre;
END//

-- FrmNotaCredito: a credit note for the whole sale, numbered in its series; the sale becomes 'ANULADO X NC'.
DROP PROCEDURE IF EXISTS spNotaCredito_insert//
CREATE PROCEDURE spNotaCredito_insert(p_ven_id INT, p_moneda VARCHAR(3), p_serie VARCHAR(10), p_monto DECIMAL(18,2))
BEGIN
  INSERT INTO NotaCredito (NC_VEN_ID, nc_feha, nc_serie, nc_numero, nc_moneda, nc_monto, nc_motivo, nc_estado)
  SELECT p_ven_id, NOW(), p_serie, LPAD(IFNULL(MAX(CAST(nc_numero AS UNSIGNED)), 0) + 1, 8, '0'), p_moneda, p_monto,
         'ANULACION DE LA OPERACION', 'Registrado'
  FROM NotaCredito WHERE nc_serie = p_serie;
  UPDATE Ventas SET ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'ANULADO X NC')
  WHERE ven_id = p_ven_id;
END//

-- FRMGuiaDeRemision: 26 values in GuiaVenta's order; a guide with number '0' gets the next one of its
-- series, which is returned.
DROP PROCEDURE IF EXISTS sp_guia_insert//
CREATE PROCEDURE sp_guia_insert(p_id INT, p_ven_id INT, p_serie VARCHAR(10), p_nro VARCHAR(20), p_fechaemision DATETIME,
  p_fechatraslado DATETIME, p_ptopartida VARCHAR(200), p_ubigeo_partida INT, p_ptollegada VARCHAR(200),
  p_ubigeo_llegada INT, p_vehi_id INT, p_licencia VARCHAR(30), p_certificado VARCHAR(50), p_mot_id INT,
  p_tipodocventa VARCHAR(50), p_transportista VARCHAR(150), p_transportistaruc VARCHAR(11), p_observacion VARCHAR(500),
  p_detalle VARCHAR(500), p_est_id INT, p_tipodoc_id INT, p_conddoc VARCHAR(15), p_condnombres VARCHAR(100),
  p_condapellidos VARCHAR(100), p_pesototal DECIMAL(18,2), p_bultos DECIMAL(18,2))
BEGIN
  DECLARE v_nro VARCHAR(20) DEFAULT p_nro;
  IF IFNULL(p_nro, '0') IN ('', '0') THEN
    SELECT IFNULL(MAX(CAST(Guia_nro AS UNSIGNED)), 0) + 1 INTO v_nro FROM GuiaVenta WHERE Guia_serie = p_serie;
  END IF;
  INSERT INTO GuiaVenta VALUES (p_id, p_ven_id, p_serie, v_nro, p_fechaemision, p_fechatraslado, p_ptopartida,
         p_ubigeo_partida, p_ptollegada, p_ubigeo_llegada, p_vehi_id, p_licencia, p_certificado, p_mot_id, p_tipodocventa,
         p_transportista, p_transportistaruc, p_observacion, p_detalle, p_est_id, p_tipodoc_id, p_conddoc, p_condnombres,
         p_condapellidos, p_pesototal, p_bultos);
  SELECT v_nro;
END//

DROP PROCEDURE IF EXISTS sp_guia_update//
CREATE PROCEDURE sp_guia_update(p_id INT, p_ven_id INT, p_serie VARCHAR(10), p_nro VARCHAR(20), p_fechaemision DATETIME,
  p_fechatraslado DATETIME, p_ptopartida VARCHAR(200), p_ubigeo_partida INT, p_ptollegada VARCHAR(200),
  p_ubigeo_llegada INT, p_vehi_id INT, p_licencia VARCHAR(30), p_certificado VARCHAR(50), p_mot_id INT,
  p_tipodocventa VARCHAR(50), p_transportista VARCHAR(150), p_transportistaruc VARCHAR(11), p_observacion VARCHAR(500),
  p_detalle VARCHAR(500), p_est_id INT, p_tipodoc_id INT, p_conddoc VARCHAR(15), p_condnombres VARCHAR(100),
  p_condapellidos VARCHAR(100), p_pesototal DECIMAL(18,2), p_bultos DECIMAL(18,2))
  UPDATE GuiaVenta SET Guia_ven_id = p_ven_id, Guia_serie = p_serie, Guia_nro = p_nro, Guia_fechaemision = p_fechaemision,
         Guia_fechatraslado = p_fechatraslado, Guia_ptopartida = p_ptopartida, Guia_ubigeo_partida = p_ubigeo_partida,
         Guia_ptollegada = p_ptollegada, Guia_ubigeo_llegada = p_ubigeo_llegada, Guia_vehi_id = p_vehi_id,
         Guia_licencia = p_licencia, Guia_certificado = p_certificado, Guia_mot_id = p_mot_id,
         Guia_tipodocventa = p_tipodocventa, Guia_transportista = p_transportista,
         Guia_transportistaruc = p_transportistaruc, Guia_observacion = p_observacion, Guia_detalle = p_detalle,
         Guia_est_id = p_est_id, Guia_tipodoc_id = p_tipodoc_id, Guia_conddoc = p_conddoc,
         Guia_condnombres = p_condnombres, Guia_condapellidos = p_condapellidos, Guia_pesototal = p_pesototal,
         Guia_bultos = p_bultos
  WHERE Guia_id = p_id//

-- ===== Legacy quotations (FrmNuevacotizacion, frmCotizacion) =====

-- FrmNuevacotizacion's combos.
DROP PROCEDURE IF EXISTS spClienteCombo//
CREATE PROCEDURE spClienteCombo()
  SELECT cli_id AS ClienteID, cli_nombre AS ClienteNombre FROM Clientes WHERE cli_estado = 'Activo' ORDER BY cli_nombre//

DROP PROCEDURE IF EXISTS spFormaPago//
-- FrmNuevacotizacion's payment condition: its save looks the name up in CondicionPago, its load sets the cpag_id.
CREATE PROCEDURE spFormaPago()
  SELECT cpag_id AS formapagoID, cpag_nombre AS FormaPagoNombre FROM CondicionPago ORDER BY cpag_id//

-- 19 values in Cotizacion's column order (the 11th is ven_estcompra, the 19th the warehouse). Two names
-- for the same insert: frmCotizacion calls sp_Cotiza_insert, FrmNuevacotizacion sp_CotizacionInsert.
DROP PROCEDURE IF EXISTS sp_Cotiza_insert//
CREATE PROCEDURE sp_Cotiza_insert(p_ven_id INT, p_fecha DATETIME, p_observa VARCHAR(1000), p_coti_id INT, p_doc_id INT,
  p_serie VARCHAR(10), p_numdoc VARCHAR(20), p_cli_id INT, p_monto DECIMAL(18,2), p_us_id INT, p_estcompra INT,
  p_cpago_id INT, p_epag_id INT, p_est_id INT, p_incigv BIT, p_NroGuia VARCHAR(30), p_FechaVcto DATETIME,
  p_clisede_id INT, p_loc_id INT)
  INSERT INTO Cotizacion (ven_id, Ven_Fecha, Ven_Observa, ven_coti_id, ven_doc_id, ven_serie, ven_numdoc, ven_cli_id,
         Ven_monto, ven_us_id, ven_estcompra, ven_cpago_id, ven_epag_id, ven_est_id, ven_incigv, ven_NroGuia,
         ven_FechaVcto, ven_clisede_id, ven_loc_id)
  VALUES (p_ven_id, p_fecha, p_observa, p_coti_id, p_doc_id, p_serie, p_numdoc, p_cli_id, p_monto, p_us_id, p_estcompra,
         p_cpago_id, p_epag_id, p_est_id, p_incigv, p_NroGuia, p_FechaVcto, p_clisede_id, p_loc_id)//

DROP PROCEDURE IF EXISTS sp_CotizacionInsert//
CREATE PROCEDURE sp_CotizacionInsert(p_ven_id INT, p_fecha DATETIME, p_observa VARCHAR(1000), p_coti_id INT,
  p_doc_id INT, p_serie VARCHAR(10), p_numdoc VARCHAR(20), p_cli_id INT, p_monto DECIMAL(18,2), p_us_id INT,
  p_estcompra INT, p_cpago_id INT, p_epag_id INT, p_est_id INT, p_incigv BIT, p_NroGuia VARCHAR(30),
  p_FechaVcto DATETIME, p_clisede_id INT, p_loc_id INT)
  CALL sp_Cotiza_insert(p_ven_id, p_fecha, p_observa, p_coti_id, p_doc_id, p_serie, p_numdoc, p_cli_id, p_monto, p_us_id,
         p_estcompra, p_cpago_id, p_epag_id, p_est_id, p_incigv, p_NroGuia, p_FechaVcto, p_clisede_id, p_loc_id)//

DROP PROCEDURE IF EXISTS sp_Cotiza_update//
CREATE PROCEDURE sp_Cotiza_update(p_ven_id INT, p_fecha DATETIME, p_observa VARCHAR(1000), p_coti_id INT, p_doc_id INT,
  p_serie VARCHAR(10), p_numdoc VARCHAR(20), p_cli_id INT, p_monto DECIMAL(18,2), p_us_id INT, p_estcompra INT,
  p_cpago_id INT, p_epag_id INT, p_est_id INT, p_incigv BIT, p_NroGuia VARCHAR(30), p_FechaVcto DATETIME,
  p_clisede_id INT, p_loc_id INT)
  UPDATE Cotizacion SET Ven_Fecha = p_fecha, Ven_Observa = p_observa, ven_coti_id = p_coti_id, ven_doc_id = p_doc_id,
         ven_serie = p_serie, ven_numdoc = p_numdoc, ven_cli_id = p_cli_id, Ven_monto = p_monto, ven_us_id = p_us_id,
         ven_estcompra = p_estcompra, ven_cpago_id = p_cpago_id, ven_epag_id = p_epag_id, ven_est_id = p_est_id,
         ven_incigv = p_incigv, ven_NroGuia = p_NroGuia, ven_FechaVcto = p_FechaVcto, ven_clisede_id = p_clisede_id,
         ven_loc_id = p_loc_id
  WHERE ven_id = p_ven_id//

-- A quotation line: id (from the program), quotation, article, quantity, IGV-inclusive price, note.
DROP PROCEDURE IF EXISTS sp_DTCotiza_insert//
CREATE PROCEDURE sp_DTCotiza_insert(p_dtcoti_id INT, p_coti_id INT, p_art_id INT, p_cantidad DECIMAL(18,3),
  p_precio DECIMAL(18,4), p_observa VARCHAR(500))
  INSERT INTO DTCotizacion (dtcoti_id, dtcoti_coti_id, dtcoti_art_id, dtcoti_cantidad, dtcoti_precio, dtcoti_observa)
  VALUES (p_dtcoti_id, p_coti_id, p_art_id, p_cantidad, p_precio, p_observa)//

-- The quotation becomes a sale (state Registrado, payment Pendiente) and is marked 'Venta Registrada';
-- returns the new ven_id, to which the caller then adds the lines (sp_inventario_nuevo, tipo 2).
DROP PROCEDURE IF EXISTS sp_CotiVenta_insert//
CREATE PROCEDURE sp_CotiVenta_insert(p_coti_id INT)
BEGIN
  DECLARE v_id INT;
  SELECT IFNULL(MAX(ven_id), 0) + 1 INTO v_id FROM Ventas;
  INSERT INTO Ventas (ven_id, ven_fecha, ven_coti_id, ven_doc_id, ven_cli_id, Ven_monto, ven_us_id, ven_loc_id,
         ven_cpago_id, ven_epag_id, ven_est_id, ven_incigv, ven_NroGuia, ven_FechaVcto, ven_observa, ven_clisede_id)
  SELECT v_id, NOW(), q.ven_id, IFNULL(q.ven_doc_id, 8), q.ven_cli_id, q.Ven_monto, q.ven_us_id, q.ven_loc_id,
         q.ven_cpago_id, 1, (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Registrado'),
         q.ven_incigv, q.ven_NroGuia, NULLIF(q.ven_FechaVcto, '1900-01-01'), q.Ven_Observa, q.ven_clisede_id
  FROM Cotizacion q WHERE q.ven_id = p_coti_id;
  UPDATE Cotizacion SET ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Cotizacion' AND est_nombre = 'Venta Registrada')
  WHERE ven_id = p_coti_id;
  SELECT v_id;
END//

DROP PROCEDURE IF EXISTS sp_CotizacionGetByID//
CREATE PROCEDURE sp_CotizacionGetByID(p_ven_id INT)
  SELECT q.ven_serie, q.ven_numdoc, q.Ven_Fecha, q.ven_cli_id, IFNULL(c.cli_doc, '') AS cli_doc, q.ven_cpago_id,
         q.ven_incigv, IFNULL(q.Ven_Observa, '') AS Ven_Observa, q.Ven_monto
  FROM Cotizacion q
  LEFT JOIN Clientes c ON c.cli_id = q.ven_cli_id
  WHERE q.ven_id = p_ven_id//

DROP PROCEDURE IF EXISTS sp_DTCotizacionGetByID//
CREATE PROCEDURE sp_DTCotizacionGetByID(p_id INT)
  SELECT dtcoti_id, Art_id AS art_id, Articulo, Cantidad, Precio, Importe, precioigv
  FROM V_DTCotizacion WHERE Doc_id = p_id ORDER BY dtcoti_id//

-- ===== Corporate sale (FrmRegistroVentaNew): each procedure takes the names its caller sends =====

-- A new sale in state Registrado, payment Pendiente, as a Proforma until spVentas_Facturar; returns its ven_id.
DROP PROCEDURE IF EXISTS spVentas_Insert//
CREATE PROCEDURE spVentas_Insert(p_ven_fecha DATE, p_ven_oc VARCHAR(50), p_ven_coti_id INT, p_ven_cli_id INT,
  p_ven_monto DECIMAL(18,2), p_ven_us_id INT, p_ven_loc_id INT, p_ven_cpago_id INT, p_ven_incigv BIT,
  p_ven_guia VARCHAR(30), p_ven_fechavcto DATE)
BEGIN
  DECLARE v_id INT;
  SELECT IFNULL(MAX(ven_id), 0) + 1 INTO v_id FROM Ventas;
  INSERT INTO Ventas (ven_id, ven_fecha, ven_oc, ven_coti_id, ven_doc_id, ven_cli_id, Ven_monto, ven_us_id, ven_loc_id,
         ven_cpago_id, ven_epag_id, ven_est_id, ven_incigv, ven_NroGuia, ven_FechaVcto)
  VALUES (v_id, p_ven_fecha, p_ven_oc, IFNULL(p_ven_coti_id, 0), 8, p_ven_cli_id, p_ven_monto, p_ven_us_id, p_ven_loc_id,
         p_ven_cpago_id, 1, (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Registrado'),
         p_ven_incigv, p_ven_guia, p_ven_fechavcto);
  SELECT v_id;
END//

DROP PROCEDURE IF EXISTS spVentas_Update//
CREATE PROCEDURE spVentas_Update(p_ven_id INT, p_ven_fecha DATE, p_ven_oc VARCHAR(50), p_ven_coti_id INT,
  p_ven_cli_id INT, p_ven_monto DECIMAL(18,2), p_ven_us_id INT, p_ven_loc_id INT, p_ven_cpago_id INT,
  p_ven_incigv BIT, p_ven_NroGuia VARCHAR(30), p_ven_FechaVcto DATE)
  UPDATE Ventas SET ven_fecha = p_ven_fecha, ven_oc = p_ven_oc, ven_coti_id = IFNULL(p_ven_coti_id, 0),
         ven_cli_id = p_ven_cli_id, Ven_monto = p_ven_monto, ven_us_id = p_ven_us_id, ven_loc_id = p_ven_loc_id,
         ven_cpago_id = p_ven_cpago_id, ven_incigv = p_ven_incigv, ven_NroGuia = p_ven_NroGuia,
         ven_FechaVcto = p_ven_FechaVcto
  WHERE ven_id = p_ven_id//

DROP PROCEDURE IF EXISTS spDTVentas_Insert//
CREATE PROCEDURE spDTVentas_Insert(p_dtven_ven_id INT, p_dtven_item INT, p_dtven_art_id INT, p_dtven_alm_id INT,
  p_dtven_cantidad DECIMAL(18,3), p_dtven_precio DECIMAL(18,4), p_dtven_descuento DECIMAL(18,2),
  p_dtven_valorunitario DECIMAL(18,4), p_dtven_subtotal DECIMAL(18,2), p_dtven_igv DECIMAL(18,2),
  p_dtven_total DECIMAL(18,2), p_dtven_observacion VARCHAR(200), p_dtven_factor DECIMAL(18,4),
  p_dtven_costounitario DECIMAL(18,4), p_dtven_costototal DECIMAL(18,2))
  INSERT INTO DTVentas (dtven_ven_id, dtven_item, dtven_art_id, dtven_alm_id, dtven_cantidad, dtven_precio,
         dtven_descuento, dtven_valorunitario, dtven_subtotal, dtven_igv, dtven_total, dtven_observacion, dtven_factor,
         dtven_costounitario, dtven_costototal)
  VALUES (p_dtven_ven_id, p_dtven_item, p_dtven_art_id, p_dtven_alm_id, p_dtven_cantidad, p_dtven_precio,
         IFNULL(p_dtven_descuento, 0), p_dtven_valorunitario, p_dtven_subtotal, p_dtven_igv, p_dtven_total,
         IFNULL(p_dtven_observacion, ''), IFNULL(p_dtven_factor, 1), IFNULL(p_dtven_costounitario, 0),
         IFNULL(p_dtven_costototal, 0))//

DROP PROCEDURE IF EXISTS spDTVentas_Delete//
CREATE PROCEDURE spDTVentas_Delete(p_ven_id INT)
  DELETE FROM DTVentas WHERE dtven_ven_id = p_ven_id//

-- Registrado -> Confirmado.
DROP PROCEDURE IF EXISTS spVentas_Confirmar//
CREATE PROCEDURE spVentas_Confirmar(p_ven_id INT)
  UPDATE Ventas SET ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Confirmado')
  WHERE ven_id = p_ven_id//

-- Confirmado -> Facturado: the document type, the next number of its series and the invoice data.
DROP PROCEDURE IF EXISTS spVentas_Facturar//
CREATE PROCEDURE spVentas_Facturar(p_ven_id INT, p_ven_doc_id INT, p_ven_serie VARCHAR(10), p_ven_cpago_id INT,
  p_ven_FechaVcto DATE, p_ven_partrib_id INT, p_ven_observa VARCHAR(500), p_ven_NroOc VARCHAR(50),
  p_ven_NroGuia VARCHAR(30))
BEGIN
  DECLARE v_num INT;
  SELECT IFNULL(MAX(CAST(ven_numdoc AS UNSIGNED)), 0) + 1 INTO v_num FROM Ventas WHERE ven_serie = p_ven_serie;
  UPDATE Ventas SET ven_doc_id = p_ven_doc_id, ven_serie = p_ven_serie, ven_numdoc = v_num,
         ven_cpago_id = p_ven_cpago_id, ven_FechaVcto = p_ven_FechaVcto, ven_partrib_id = p_ven_partrib_id,
         ven_observa = p_ven_observa, ven_NroOc = p_ven_NroOc, ven_NroGuia = p_ven_NroGuia,
         ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Facturado')
  WHERE ven_id = p_ven_id;
END//

DROP PROCEDURE IF EXISTS spVentas_Delete//
CREATE PROCEDURE spVentas_Delete(p_ven_id INT)
BEGIN
  DELETE FROM DTVentas WHERE dtven_ven_id = p_ven_id;
  DELETE FROM Ventas WHERE ven_id = p_ven_id;
END//

DELIMITER ;

-- E-invoicing of a sale and of its credit note: the PSE staging rows (NUBEFACT, NUBEFACT_ITEMS) sent as
-- "campo|valor|" text (FRMRegistroVentas, FrmventaElectronica, FrmEnvioDocsSunat) or as JSON (FrmNotaCredito,
-- FrmControlNC), the OSE text lines (TSunat, TSunatNC), the numbering of an invoiced sale and the void
-- request (FrmFacturacionSUNAT). Amounts are text with a '.' decimal point, dates dd-mm-yyyy as the PSE takes
-- them; line prices include IGV at the rate of ParametroTributario 1. Re-runnable.

-- Lines of the sale's text file for the OSE (spGeneraFactElectronica): a cell 'FIN' ends a line, Estado is the ven_id.
CREATE TABLE IF NOT EXISTS TSunat (
  C0 VARCHAR(500) NULL, C1 VARCHAR(500) NULL, C2 VARCHAR(500) NULL, C3 VARCHAR(500) NULL, C4 VARCHAR(500) NULL,
  C5 VARCHAR(500) NULL, C6 VARCHAR(500) NULL, C7 VARCHAR(500) NULL, C8 VARCHAR(500) NULL, C9 VARCHAR(500) NULL,
  C10 VARCHAR(500) NULL, C11 VARCHAR(500) NULL, C12 VARCHAR(500) NULL, C13 VARCHAR(500) NULL, C14 VARCHAR(500) NULL,
  C15 VARCHAR(500) NULL, C16 VARCHAR(500) NULL, C17 VARCHAR(500) NULL, C18 VARCHAR(500) NULL, C19 VARCHAR(500) NULL,
  C20 VARCHAR(500) NULL, C21 VARCHAR(500) NULL, C22 VARCHAR(500) NULL, C23 VARCHAR(500) NULL, C24 VARCHAR(500) NULL,
  C25 VARCHAR(500) NULL, C26 VARCHAR(500) NULL, C27 VARCHAR(500) NULL, C28 VARCHAR(500) NULL, C29 VARCHAR(500) NULL,
  Estado VARCHAR(20) NOT NULL
);

DELIMITER //

-- The sale's header row and one row per line (legacy lines in Inventario, corporate ones in DTVentas),
-- Estado = ven_id, replacing earlier ones. 1 factura (series F) / 2 boleta; client 6 RUC / 1 DNI.
DROP PROCEDURE IF EXISTS spGeneraFactElectronicaNubeFact//
CREATE PROCEDURE spGeneraFactElectronicaNubeFact(p_ven_id INT)
BEGIN
  DECLARE v_igv DECIMAL(5,2) DEFAULT 18;
  SELECT partrib_tasa INTO v_igv FROM ParametroTributario WHERE partrib_id = 1;
  DELETE FROM NUBEFACT WHERE Estado = p_ven_id;
  DELETE FROM NUBEFACT_ITEMS WHERE Estado = p_ven_id;
  INSERT INTO NUBEFACT_ITEMS
  SELECT ROW_NUMBER() OVER (ORDER BY l.orden), IF(a.art_tipo = 'SC', 'ZZ', 'NIU'), a.art_codigo,
         REPLACE(REPLACE(REPLACE(a.art_nombre, '|', ' '), '\r', ' '), '\n', ' '), CAST(l.cantidad AS DECIMAL(18,2)),
         CAST(l.total / (1 + v_igv / 100) / l.cantidad AS DECIMAL(18,4)), CAST(l.total / l.cantidad AS DECIMAL(18,4)), '',
         CAST(l.total / (1 + v_igv / 100) AS DECIMAL(18,2)), '1',
         l.total - CAST(l.total / (1 + v_igv / 100) AS DECIMAL(18,2)), l.total, 'false', '', '', '', p_ven_id
  FROM (SELECT i.inv_id AS orden, i.inv_art_id AS art_id, i.inv_cantidad AS cantidad,
               CAST(i.inv_cantidad * i.inv_precio AS DECIMAL(18,2)) AS total
        FROM Inventario i WHERE i.inv_tipoInv_id = 2 AND i.inv_Doc_id = p_ven_id AND i.inv_cantidad > 0
        UNION ALL
        SELECT 1000000 + t.dtven_item, t.dtven_art_id, t.dtven_cantidad,
               IF(t.dtven_total > 0, t.dtven_total, CAST(t.dtven_cantidad * t.dtven_precio AS DECIMAL(18,2)))
        FROM DTVentas t WHERE t.dtven_ven_id = p_ven_id AND t.dtven_cantidad > 0) l
  JOIN Articulos a ON a.art_id = l.art_id
  ORDER BY l.orden;
  INSERT INTO NUBEFACT
  SELECT 'generar_comprobante', IF(LEFT(v.ven_serie, 1) = 'F' OR (v.ven_serie = '' AND v.ven_doc_id IN (1, 5)), '1', '2'),
         v.ven_serie, CAST(CAST(v.ven_numdoc AS UNSIGNED) AS CHAR), IF(v.ven_partrib_id = 3, '30', '1'),
         CASE CHAR_LENGTH(IFNULL(c.cli_doc, '')) WHEN 11 THEN '6' WHEN 8 THEN '1' ELSE '-' END,
         IF(IFNULL(c.cli_doc, '') = '', '-', c.cli_doc),
         REPLACE(REPLACE(REPLACE(IFNULL(c.cli_nombre, ''), '|', ' '), '\r', ' '), '\n', ' '),
         REPLACE(REPLACE(REPLACE(IFNULL(c.cli_direccion, ''), '|', ' '), '\r', ' '), '\n', ' '),
         IFNULL(c.cli_correo, ''), '', '', DATE_FORMAT(v.ven_fecha, '%d-%m-%Y'),
         IF(YEAR(v.ven_FechaVcto) > 1900, DATE_FORMAT(v.ven_FechaVcto, '%d-%m-%Y'), ''), '1', '', v_igv, '', '', '',
         IFNULL(s.gravada, 0), '', '', IFNULL(s.igv, 0), '', '', IFNULL(s.total, 0), '', '', '', '',
         IF(v.ven_partrib_id = 3, 'true', 'false'),
         REPLACE(REPLACE(REPLACE(IFNULL(v.ven_observa, ''), '|', ' '), '\r', ' '), '\n', ' '),
         '', '', '', '', '', 'true', 'false', '', IFNULL(cp.cpag_nombre, ''), '', '',
         IFNULL(NULLIF(v.ven_NroOc, ''), IFNULL(v.ven_oc, '')), '', p_ven_id
  FROM Ventas v
  LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
  LEFT JOIN CondicionPago cp ON cp.cpag_id = v.ven_cpago_id
  LEFT JOIN (SELECT SUM(CAST(subtotal AS DECIMAL(18,2))) AS gravada, SUM(CAST(total_igv AS DECIMAL(18,2))) AS igv,
                    SUM(CAST(total_linea AS DECIMAL(18,2))) AS total
             FROM NUBEFACT_ITEMS WHERE Estado = p_ven_id) s ON 1 = 1
  WHERE v.ven_id = p_ven_id;
END//

-- Stamps the series and number (padded to 8 digits) the screen gave the sale, and its e-document type and state.
DROP PROCEDURE IF EXISTS sp_NuevaFE_Update//
CREATE PROCEDURE sp_NuevaFE_Update(p_ven_id INT, p_serie VARCHAR(10), p_numero INT)
BEGIN
  UPDATE Ventas SET ven_serie = p_serie, ven_numdoc = LPAD(p_numero, 8, '0'), ven_doc_id = IF(LEFT(p_serie, 1) = 'F', 5, 6),
         ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Facturado')
  WHERE ven_id = p_ven_id;
END//

-- The OSE text of a sale, from its PSE staging rows: a header line, one line per item, the amount in words
-- and, when flagged, the retención/detracción legends. Arguments: ven_id, 1/2 (factura/boleta),
-- 'serie-numero', 'yyyy-MM-dd', client document, amount in words, retención '0'/'True', detracción
-- '0'/'True', due date 'yyyyMMdd' (1900 = none).
DROP PROCEDURE IF EXISTS spGeneraFactElectronica//
CREATE PROCEDURE spGeneraFactElectronica(p_ven_id INT, p_tipo INT, p_documento VARCHAR(30), p_fecha VARCHAR(10),
  p_ruc VARCHAR(15), p_letras VARCHAR(500), p_obs VARCHAR(10), p_detrac VARCHAR(10), p_fechavcto VARCHAR(8))
BEGIN
  CALL spGeneraFactElectronicaNubeFact(p_ven_id);
  DELETE FROM TSunat WHERE Estado = p_ven_id;
  INSERT INTO TSunat (C0, C1, C2, C3, C4, C5, C6, C7, C8, C9, C10, C11, C12, C13, C14, C15, C16, C17, C18, Estado)
  SELECT '0101', p_fecha, DATE_FORMAT(NOW(), '%H:%i:%s'),
         IF(p_fechavcto <= '19001231', '-', DATE_FORMAT(STR_TO_DATE(p_fechavcto, '%Y%m%d'), '%Y-%m-%d')), '0000',
         IF(p_tipo = 1, '6', '1'), p_ruc, cliente_denominacion, 'PEN', total_igv, total_gravada, total, '0.00', '0.00',
         '0.00', total, '2.1', '2.0', 'FIN', p_ven_id
  FROM NUBEFACT WHERE Estado = p_ven_id;
  INSERT INTO TSunat (C0, C1, C2, C3, C4, C5, C6, C7, C8, C9, C10, C11, C12, C13, C14, C15, C16, Estado)
  SELECT unidad_medida, cantidad, codigo_interno, '-', descripcion_producto, valor_unitario, total_igv, '1000',
         total_igv, subtotal, 'IGV', 'VAT', '10', (SELECT porcentaje_de_igv FROM NUBEFACT WHERE Estado = p_ven_id),
         precio_unitario, subtotal, 'FIN', p_ven_id
  FROM NUBEFACT_ITEMS WHERE Estado = p_ven_id ORDER BY CAST(item AS UNSIGNED);
  INSERT INTO TSunat (C0, C1, C2, Estado) VALUES ('1000', p_letras, 'FIN', p_ven_id);
  IF p_obs = 'True' THEN
    INSERT INTO TSunat (C0, C1, C2, Estado) VALUES ('2000', 'OPERACION SUJETA A RETENCION', 'FIN', p_ven_id);
  END IF;
  IF p_detrac = 'True' THEN
    INSERT INTO TSunat (C0, C1, C2, Estado) VALUES ('2006', 'OPERACION SUJETA A DETRACCION', 'FIN', p_ven_id);
  END IF;
END//

-- FrmventaElectronica: stock (column 0) and cost of an article.
DROP PROCEDURE IF EXISTS spVerStockyCosto//
CREATE PROCEDURE spVerStockyCosto(p_art_id INT)
BEGIN
  SELECT art_stock AS Stock, art_precioCompra AS Costo FROM Articulos WHERE art_id = p_art_id;
END//

-- The credit note's PSE staging rows (Estado = 'NC' + nc_id): its sale's rows, as a note (3) of its series and
-- number that annuls the sale (type 1) for the whole amount.
DROP PROCEDURE IF EXISTS spGeneraNCElectronicaNubeFact//
CREATE PROCEDURE spGeneraNCElectronicaNubeFact(p_nc_id INT)
BEGIN
  DECLARE v_ven_id INT;
  SELECT NC_VEN_ID INTO v_ven_id FROM NotaCredito WHERE nc_id = p_nc_id;
  CALL spGeneraFactElectronicaNubeFact(v_ven_id);
  DELETE FROM NUBEFACT WHERE Estado = CONCAT('NC', p_nc_id);
  DELETE FROM NUBEFACT_ITEMS WHERE Estado = CONCAT('NC', p_nc_id);
  INSERT INTO NUBEFACT_ITEMS
  SELECT item, unidad_medida, codigo_interno, descripcion_producto, cantidad, valor_unitario, precio_unitario,
         descuento_antesdimpuesto, subtotal, tipo_igv, total_igv, total_linea, anticipo, serie_anticipo, numero_anticipo,
         codigo_sunat, CONCAT('NC', p_nc_id)
  FROM NUBEFACT_ITEMS WHERE Estado = v_ven_id ORDER BY CAST(item AS UNSIGNED);
  INSERT INTO NUBEFACT
  SELECT f.operacion, '3', n.nc_serie, CAST(CAST(n.nc_numero AS UNSIGNED) AS CHAR), '1', f.cliente_tipo_de_documento,
         f.cliente_numero_de_documento, f.cliente_denominacion, f.cliente_direccion, f.cliente_email, f.cliente_email_1,
         f.cliente_email_2, DATE_FORMAT(n.nc_feha, '%d-%m-%Y'), '', f.moneda, f.tipo_de_cambio, f.porcentaje_de_igv,
         f.descuento_global, f.total_descuento, f.total_anticipo, f.total_gravada, f.total_inafecta, f.total_exonerada,
         f.total_igv, f.total_gratuita, f.total_otros_cargos, f.total, f.percepcion_tipo, f.percepcion_base_imponible,
         f.total_percepcion, f.total_incluido_percepcion, 'false', IFNULL(n.nc_motivo, ''), f.tipo_de_comprobante,
         f.serie, f.numero, '1', '', f.enviar_automaticamente_a_la_sunat, f.enviar_automaticamente_al_cliente, '', '', '',
         '', '', '', CONCAT('NC', p_nc_id)
  FROM NotaCredito n JOIN NUBEFACT f ON f.Estado = v_ven_id
  WHERE n.nc_id = p_nc_id;
END//

DROP PROCEDURE IF EXISTS spGeneraNCElectronicaNubeFactV2//
CREATE PROCEDURE spGeneraNCElectronicaNubeFactV2(p_nc_id INT)
BEGIN
  CALL spGeneraNCElectronicaNubeFact(p_nc_id);
END//

-- The credit note as the PSE's JSON (one row), from its staging rows, with the series and number the screen shows.
DROP PROCEDURE IF EXISTS sp_NUBEFACT_NC_JSON//
CREATE PROCEDURE sp_NUBEFACT_NC_JSON(p_nc_id INT, p_Serie VARCHAR(10), p_Numero INT)
BEGIN
  SELECT JSON_OBJECT('operacion', operacion, 'tipo_de_comprobante', 3, 'serie', p_Serie, 'numero', p_Numero + 0,
           'sunat_transaction', 1, 'cliente_tipo_de_documento', cliente_tipo_de_documento,
           'cliente_numero_de_documento', cliente_numero_de_documento, 'cliente_denominacion', cliente_denominacion,
           'cliente_direccion', cliente_direccion, 'cliente_email', cliente_email, 'fecha_de_emision', fecha_de_emision,
           'moneda', 1, 'porcentaje_de_igv', CAST(porcentaje_de_igv AS DECIMAL(5,2)),
           'total_gravada', CAST(total_gravada AS DECIMAL(18,2)), 'total_igv', CAST(total_igv AS DECIMAL(18,2)),
           'total', CAST(total AS DECIMAL(18,2)), 'observaciones', observaciones,
           'documento_que_se_modifica_tipo', CAST(documento_que_se_modifica_tipo AS UNSIGNED),
           'documento_que_se_modifica_serie', documento_que_se_modifica_serie,
           'documento_que_se_modifica_numero', CAST(documento_que_se_modifica_numero AS UNSIGNED),
           'tipo_de_nota_de_credito', 1, 'enviar_automaticamente_a_la_sunat', TRUE,
           'enviar_automaticamente_al_cliente', FALSE, 'formato_de_pdf', '',
           'items', JSON_EXTRACT(IFNULL((SELECT JSON_ARRAYAGG(JSON_OBJECT('unidad_de_medida', i.unidad_medida,
                      'codigo', i.codigo_interno, 'descripcion', i.descripcion_producto,
                      'cantidad', CAST(i.cantidad AS DECIMAL(18,2)), 'valor_unitario', CAST(i.valor_unitario AS DECIMAL(18,4)),
                      'precio_unitario', CAST(i.precio_unitario AS DECIMAL(18,4)), 'subtotal', CAST(i.subtotal AS DECIMAL(18,2)),
                      'tipo_de_igv', 1, 'igv', CAST(i.total_igv AS DECIMAL(18,2)), 'total', CAST(i.total_linea AS DECIMAL(18,2)),
                      'anticipo_regularizacion', FALSE) ORDER BY CAST(i.item AS UNSIGNED))
                    FROM NUBEFACT_ITEMS i WHERE i.Estado = CONCAT('NC', p_nc_id)), '[]'), '$')) AS json
  FROM NUBEFACT WHERE Estado = CONCAT('NC', p_nc_id);
END//

-- The credit note's OSE text lines (TSunatNC, Estado = nc_id): header with the annulled document, one line per
-- item, the amount in words. Arguments: nc_id, 1/2 (RUC/DNI), 'serie-numero', affected 'F001-00000123',
-- 'yyyy-MM-dd', client document, amount in words.
DROP PROCEDURE IF EXISTS spGeneraNotaCredito//
CREATE PROCEDURE spGeneraNotaCredito(p_nc_id INT, p_tipo INT, p_documento VARCHAR(30), p_afectado VARCHAR(30),
  p_fecha VARCHAR(10), p_ruc VARCHAR(15), p_letras VARCHAR(500))
BEGIN
  CALL spGeneraNCElectronicaNubeFact(p_nc_id);
  DELETE FROM TSunatNC WHERE Estado = p_nc_id;
  INSERT INTO TSunatNC (C0, C1, C2, C3, C4, C5, C6, C7, C8, C9, C10, C11, C12, C13, C14, C15, C16, C17, Estado)
  SELECT '0101', p_fecha, DATE_FORMAT(NOW(), '%H:%i:%s'), '0000', IF(p_tipo = 1, '6', '1'), p_ruc, cliente_denominacion,
         'PEN', '01', 'ANULACION DE LA OPERACION', IF(LEFT(p_afectado, 1) = 'F', '01', '03'), p_afectado, total_igv,
         total_gravada, total, '2.1', '2.0', 'FIN', p_nc_id
  FROM NUBEFACT WHERE Estado = CONCAT('NC', p_nc_id);
  INSERT INTO TSunatNC (C0, C1, C2, C3, C4, C5, C6, C7, C8, C9, C10, C11, C12, C13, C14, C15, C16, Estado)
  SELECT unidad_medida, cantidad, codigo_interno, '-', descripcion_producto, valor_unitario, total_igv, '1000',
         total_igv, subtotal, 'IGV', 'VAT', '10', '18.00', precio_unitario, subtotal, 'FIN', p_nc_id
  FROM NUBEFACT_ITEMS WHERE Estado = CONCAT('NC', p_nc_id) ORDER BY CAST(item AS UNSIGNED);
  INSERT INTO TSunatNC (C0, C1, C2, Estado) VALUES ('1000', p_letras, 'FIN', p_nc_id);
END//

-- FrmFacturacionSUNAT: annuls the sale and returns the void request (generar_anulacion) of its e-invoice or
-- e-receipt; for any other document it returns ''.
DROP PROCEDURE IF EXISTS sp_BajaDocumentoSunat//
CREATE PROCEDURE sp_BajaDocumentoSunat(p_ven_id INT)
BEGIN
  UPDATE Ventas SET ven_est_id = (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Anulado')
  WHERE ven_id = p_ven_id;
  SELECT CASE WHEN LEFT(ven_serie, 1) IN ('F', 'B') THEN
           JSON_OBJECT('operacion', 'generar_anulacion', 'tipo_de_comprobante', IF(LEFT(ven_serie, 1) = 'F', 1, 2),
                       'serie', ven_serie, 'numero', CAST(ven_numdoc AS UNSIGNED),
                       'motivo', 'ANULACION DE LA OPERACION', 'codigo_unico', '')
         ELSE '' END AS json
  FROM Ventas WHERE ven_id = p_ven_id;
END//

DELIMITER ;

-- FrmFacturacionSUNAT: the credit notes listed for a communication date (no baja table of their own: a
-- note's own date stands for it).
CREATE OR REPLACE VIEW v_anulacionNC AS
SELECT nc_id AS anu_id, DATE(nc_feha) AS FechaFacturacion, DATE(nc_feha) AS FechaComunicacion, 1 AS Item,
       NC_VEN_ID AS Ven_id, nc_serie AS Seriedoc, nc_numero AS Numdoc, nc_monto AS Monto, nc_estado AS Estado
FROM NotaCredito;

DELIMITER //
-- FrmFacturacionSUNAT: the facturas (5) or boletas (6) of the period that can still be voided; column 0 is ven_id.
DROP PROCEDURE IF EXISTS spAnulacionDoc_ListarVentas//
CREATE PROCEDURE spAnulacionDoc_ListarVentas(p_FechaIni DATE, p_FechaFin DATE, p_DocId INT)
BEGIN
  SELECT v.ven_id AS IdVenta, v.ven_fecha AS Fecha, v.ven_serie AS Serie, v.ven_numdoc AS Numero,
         c.cli_nombre AS Cliente, v.Ven_monto AS Monto, e.est_nombre AS Estado
  FROM Ventas v
  JOIN Estado e ON e.est_id = v.ven_est_id
  LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
  WHERE v.ven_doc_id = p_DocId AND e.est_nombre NOT LIKE 'Anulado%'
    AND v.ven_fecha >= p_FechaIni AND v.ven_fecha < p_FechaFin + INTERVAL 1 DAY
  ORDER BY v.ven_fecha, v.ven_id;
END//
DELIMITER ;

-- Kardex and physical count: FrmKardex (spKardexArticulo, spSaldoArticulo), frmKardexAuditoria
-- (spKardexAuditoria) and FrmInventario (ctrlInventario, V_CtrlInventario, sp_Newinventario_insertUnidad,
-- sp_Newinventario_update). Built on the Inventario lines; re-runnable.

-- One count line per article and day. ninv_tipoinv_id 0 (none yet), 3 or 4 once processed; ninv_conteo the
-- counted quantity, ninv_cantidad the adjustment, ninv_stock the stock after it.
CREATE TABLE IF NOT EXISTS ctrlInventario (
  ninv_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Ninv_Fecha DATE NOT NULL,
  ninv_art_id INT NOT NULL,
  ninv_tipoinv_id INT NOT NULL DEFAULT 0,
  ninv_conteo DECIMAL(18,2) NOT NULL DEFAULT 0,
  ninv_cantidad DECIMAL(18,2) NOT NULL DEFAULT 0,
  ninv_stock DECIMAL(18,2) NOT NULL DEFAULT 0,
  ninv_estado VARCHAR(20) NOT NULL DEFAULT 'Pendiente',
  KEY (Ninv_Fecha, ninv_art_id)
);

-- Columns in the order FrmInventario reads them by position; StockReal is the article's current stock.
CREATE OR REPLACE VIEW V_CtrlInventario AS
SELECT c.ninv_id, c.ninv_art_id AS art_id, a.art_nombre AS Articulo, c.Ninv_Fecha AS Fecha, a.art_stock AS StockReal,
       c.ninv_tipoinv_id AS tipoinv_id, IFNULL(t.TipoInv_Nombre, '') AS TipoInventario, c.ninv_conteo AS Conteo,
       c.ninv_cantidad AS Cantidad, c.ninv_stock AS Stock, c.ninv_estado AS estado
FROM ctrlInventario c
JOIN Articulos a ON a.art_id = c.ninv_art_id
LEFT JOIN TipoInventario t ON t.TipoInv_id = c.ninv_tipoinv_id;

DELIMITER //
DROP PROCEDURE IF EXISTS sp_Newinventario_insertUnidad//
CREATE PROCEDURE sp_Newinventario_insertUnidad(p_fecha DATE, p_art_id INT)
  INSERT INTO ctrlInventario (Ninv_Fecha, ninv_art_id) VALUES (p_fecha, p_art_id)//

DROP PROCEDURE IF EXISTS sp_Newinventario_update//
CREATE PROCEDURE sp_Newinventario_update(p_ninv_id INT, p_tipoinv_id INT, p_conteo DECIMAL(18,2),
  p_cantidad DECIMAL(18,2), p_stock DECIMAL(18,2), p_estado VARCHAR(20))
  UPDATE ctrlInventario SET ninv_tipoinv_id = p_tipoinv_id, ninv_conteo = p_conteo, ninv_cantidad = p_cantidad,
         ninv_stock = p_stock, ninv_estado = p_estado
  WHERE ninv_id = p_ninv_id//

-- The article's lines in date order: entries (TipoInv_Mov 1), exits (2) and the running balance. A sale
-- shows its 'serie-numero', any other line its document id.
DROP PROCEDURE IF EXISTS spKardexArticulo//
CREATE PROCEDURE spKardexArticulo(p_art_id INT)
  SELECT i.inv_fecha AS Fecha, t.TipoInv_Nombre AS Movimiento,
         IFNULL(CONCAT(v.ven_serie, '-', v.ven_numdoc), CAST(i.inv_Doc_id AS CHAR)) AS Documento,
         IF(t.TipoInv_Mov = 2, 0, i.inv_cantidad) AS Entrada, IF(t.TipoInv_Mov = 2, i.inv_cantidad, 0) AS Salida,
         SUM(IF(t.TipoInv_Mov = 2, -i.inv_cantidad, i.inv_cantidad)) OVER (ORDER BY i.inv_fecha, i.inv_id) AS Saldo
  FROM Inventario i
  JOIN TipoInventario t ON t.TipoInv_id = i.inv_tipoInv_id
  LEFT JOIN Ventas v ON i.inv_tipoInv_id = 2 AND v.ven_id = i.inv_Doc_id
  WHERE i.inv_art_id = p_art_id
  ORDER BY i.inv_fecha, i.inv_id//

-- The article's current stock (Articulos.art_stock, kept by the Inventario triggers); always one row.
DROP PROCEDURE IF EXISTS spSaldoArticulo//
CREATE PROCEDURE spSaldoArticulo(p_art_id INT)
  SELECT IFNULL((SELECT art_stock FROM Articulos WHERE art_id = p_art_id), 0) AS Saldo//

-- The article's lines at one warehouse, with their line and document ids, price and running balance there.
DROP PROCEDURE IF EXISTS spKardexAuditoria//
CREATE PROCEDURE spKardexAuditoria(p_Art_id INT, p_alm_id INT)
  SELECT i.inv_id AS IdInventario, i.inv_Doc_id AS IdDocumento, i.inv_fecha AS Fecha, t.TipoInv_Nombre AS Movimiento,
         IF(t.TipoInv_Mov = 2, 0, i.inv_cantidad) AS Entrada, IF(t.TipoInv_Mov = 2, i.inv_cantidad, 0) AS Salida,
         i.inv_precio AS Precio,
         SUM(IF(t.TipoInv_Mov = 2, -i.inv_cantidad, i.inv_cantidad)) OVER (ORDER BY i.inv_fecha, i.inv_id) AS Saldo
  FROM Inventario i
  JOIN TipoInventario t ON t.TipoInv_id = i.inv_tipoInv_id
  WHERE i.inv_art_id = p_Art_id AND i.inv_alm_id = p_alm_id
  ORDER BY i.inv_fecha, i.inv_id//
DELIMITER ;

-- ==== Issue 15: cash boxes, income, expenses, transfers, daily close, cash reports and supplier payments ====

-- FrmTablas lists the expense types as it lists the income ones (V_tipoIngreso): 0 id, 1 nombre, 2 clase.
CREATE OR REPLACE VIEW V_tipoEgreso AS
SELECT t.tpegr_id AS Id, t.tpegr_Nombre AS Nombre, IFNULL(c.Clasegr_nombre, '') AS Clase,
       t.tpegr_estado AS Estado, t.tpegr_nivelAcceso AS NivelAcceso
FROM TIPOEGRESO t
LEFT JOIN CLASEGRESO c ON c.Clasegr_id = t.tpegr_clasegr_id;

-- Expenses "por rendir" with their cash movement; TipoEgr is the rubro the advance is accounted to.
CREATE OR REPLACE VIEW V_GastosporRendir AS
SELECT gr.GasRendir_Id, g.cajagen_id AS id, te.tpegr_Nombre AS TipoEgr, gr.GasRendir_Abonoa, gr.GasRendir_Responsable,
       cc.cc_nombre, gr.GasRendir_liquidado, gr.GasRendir_notas, g.cajagen_fechaliquida AS fechaliquida,
       g.cajagen_fechaopera AS fechaopera, c.Caja_Nombre, c.Caja_Descripcion, g.cajagen_monto AS Monto,
       g.CAJAGEN_detalle AS Detalle
FROM GastosporRendir gr
JOIN Cajagen g ON g.cajagen_id = gr.GasRendir_cajagen_id
LEFT JOIN Cajas c ON c.Caja_Nro = g.cajagen_caja_id
LEFT JOIN TIPOEGRESO te ON te.tpegr_id = gr.GasRendir_tpegr_id
LEFT JOIN CCostos cc ON cc.cc_id = gr.GasRendir_cc_id;

-- A transfer: its outgoing row (Tipomov 4) with the box of the incoming row (Tipomov 3) that refers to it.
CREATE OR REPLACE VIEW V_TrasladoCaja AS
SELECT o.cajagen_id AS id, o.cajagen_fechaliquida AS fechaliquida, o.cajagen_fechaopera AS fechaopera,
       co.Caja_Nombre AS CajaOrigen, cd.Caja_Nombre AS CajaDestino, td.tipodoc_nombre AS TipoDoc,
       o.cajagen_nrodoc AS NroDoc, o.cajagen_monto AS Monto, o.CAJAGEN_detalle AS Detalle, o.cajagen_tc AS TC,
       o.cajagen_tipomov AS TipoMov
FROM Cajagen o
LEFT JOIN Cajagen d ON d.cajagen_reftraslado = o.cajagen_id AND d.cajagen_tipomov = 3
LEFT JOIN Cajas co ON co.Caja_Nro = o.cajagen_caja_id
LEFT JOIN Cajas cd ON cd.Caja_Nro = d.cajagen_caja_id
LEFT JOIN TIPODOCUMENTO td ON td.tipodoc_id = o.cajagen_tipodoc_id
WHERE o.cajagen_tipomov = 4;

-- Daily closes: the balance of a box at the end of a day, by liquidation or by operation date.
CREATE TABLE IF NOT EXISTS CajaSaldos (
  cajasal_id INT NOT NULL PRIMARY KEY,
  cajasal_caja_id INT NOT NULL,
  cajasal_Tipo VARCHAR(20) NOT NULL,          -- 'Liquidacion' / 'Operacion'
  cajasal_fecha DATETIME NOT NULL,
  cajasal_saldo DECIMAL(18,2) NOT NULL DEFAULT 0
);

-- A user's ledger of a box, read by position: 10 ingreso, 11 egreso, 12 saldo; 7 is the description.
CREATE TABLE IF NOT EXISTS TempCaja (
  Caja VARCHAR(100) NOT NULL,
  Usuario VARCHAR(50) NOT NULL,
  fechaliquida DATETIME NULL,
  fechaopera DATETIME NULL,
  Movimiento VARCHAR(30) NULL,
  Tipo VARCHAR(100) NULL,
  ClienteProv VARCHAR(150) NULL,
  Detalle VARCHAR(500) NULL,
  TipoDoc VARCHAR(60) NULL,
  NroDoc VARCHAR(30) NULL,
  Ingreso DECIMAL(18,2) NOT NULL DEFAULT 0,
  Egreso DECIMAL(18,2) NOT NULL DEFAULT 0,
  Saldo DECIMAL(18,2) NOT NULL DEFAULT 0,
  nromov INT NOT NULL DEFAULT 0
);

DELIMITER //
-- Rebuilds the user's ledger of a box for a period, by liquidation or operation date: first the opening
-- balance (the last close before the period, plus the movements since that close), then each movement in
-- date order with the running balance. Tipomov 1 and 3 come in, 2 and 4 go out.
DROP PROCEDURE IF EXISTS sp_cajabanco//
CREATE PROCEDURE sp_cajabanco(p_caja VARCHAR(100), p_desde DATE, p_hasta DATE, p_usuario VARCHAR(50), p_tipo VARCHAR(20))
BEGIN
  DECLARE v_caja INT;
  DECLARE v_cierre DATE DEFAULT '19000101';
  DECLARE v_saldo DECIMAL(18,2) DEFAULT 0;
  DECLARE v_opera TINYINT DEFAULT (p_tipo = 'Operacion');
  SELECT Caja_Nro INTO v_caja FROM Cajas WHERE Caja_Nombre = p_caja LIMIT 1;
  SELECT cajasal_fecha, cajasal_saldo INTO v_cierre, v_saldo FROM CajaSaldos
  WHERE cajasal_caja_id = v_caja AND cajasal_Tipo = p_tipo AND cajasal_fecha < p_desde
  ORDER BY cajasal_fecha DESC LIMIT 1;
  SET v_saldo = v_saldo + IFNULL((SELECT SUM(IF(cajagen_tipomov IN (1, 3), cajagen_monto, -cajagen_monto)) FROM Cajagen
                                  WHERE cajagen_caja_id = v_caja
                                    AND IF(v_opera, cajagen_fechaopera, cajagen_fechaliquida) > v_cierre
                                    AND IF(v_opera, cajagen_fechaopera, cajagen_fechaliquida) < p_desde), 0);
  DELETE FROM TempCaja WHERE Caja = p_caja AND Usuario = p_usuario;
  INSERT INTO TempCaja VALUES (p_caja, p_usuario, p_desde, p_desde, 'Saldo Anterior', '', '', 'SALDO ANTERIOR', '', '',
                               0, 0, v_saldo, 0);
  INSERT INTO TempCaja
  SELECT p_caja, p_usuario, v.fechaliquida, v.fechaopera, v.Movimiento, IFNULL(v.TipoIng, v.TipoEgr), v.ClienteProv,
         v.Detalle, v.TipoDoc, v.NroDoc, IF(v.Tipomov IN (1, 3), v.Monto, 0), IF(v.Tipomov IN (1, 3), 0, v.Monto),
         v_saldo + SUM(IF(v.Tipomov IN (1, 3), v.Monto, -v.Monto))
                   OVER (ORDER BY IF(v_opera, v.fechaopera, v.fechaliquida), v.id),
         ROW_NUMBER() OVER (ORDER BY IF(v_opera, v.fechaopera, v.fechaliquida), v.id)
  FROM V_CAjagen v
  JOIN Cajagen g ON g.cajagen_id = v.id
  WHERE g.cajagen_caja_id = v_caja
    AND IF(v_opera, v.fechaopera, v.fechaliquida) >= p_desde AND IF(v_opera, v.fechaopera, v.fechaliquida) < p_hasta + INTERVAL 1 DAY;
END//

-- Closes a box on a day: its balance goes into CajaSaldos (a second close of the same day replaces the first).
DROP PROCEDURE IF EXISTS SP_CIERRECAJA//
CREATE PROCEDURE SP_CIERRECAJA(p_fecha DATE, p_caja INT, p_saldo DECIMAL(18,2), p_tipo VARCHAR(20))
BEGIN
  DELETE FROM CajaSaldos WHERE cajasal_caja_id = p_caja AND cajasal_Tipo = p_tipo AND cajasal_fecha = p_fecha;
  INSERT INTO CajaSaldos (cajasal_id, cajasal_caja_id, cajasal_Tipo, cajasal_fecha, cajasal_saldo)
  SELECT IFNULL(MAX(cajasal_id), 0) + 1, p_caja, p_tipo, p_fecha, p_saldo FROM CajaSaldos;
END//
DELIMITER ;

-- ==== Issue 16: Quotations from entry to approval, sale and printout ====

-- Every quotation of both models with its names, in the order FRMBuscarDocumento reads (0 id .. 18
-- Observacion); frmJalarcoti reads id, Cliente, Monto of those still in 'Cotizacion'. A corporate
-- quotation has no legacy state, so its Estado is named from ven_estcoti_id.
CREATE OR REPLACE VIEW V_Cotizacion AS
SELECT q.ven_id AS id, q.Ven_Fecha AS Fecha, IFNULL(d.doc_nombre, '') AS Documento, q.ven_serie AS Serie,
       q.ven_numdoc AS NumDoc, IFNULL(c.cli_doc, '') AS Ruc, IFNULL(c.cli_nombre, '') AS Cliente,
       IFNULL(c.cli_direccion, '') AS Direccion, IFNULL(cp.cpag_nombre, '') AS Cpago,
       IFNULL(ep.epago_nombre, '') AS Estadopago,
       IFNULL(e.est_nombre, CASE q.ven_estcoti_id WHEN 2 THEN 'Venta Registrada' WHEN 3 THEN 'Cotizacion'
              WHEN 4 THEN 'Aprobada' WHEN 6 THEN 'Anulada' WHEN 7 THEN 'Rechazada' ELSE '' END) AS Estado,
       q.Ven_monto AS Monto, q.ven_incigv AS IncluyeIgv, IFNULL(u.us_usuario, '') AS Usuario,
       IFNULL(l.Loc_Nombre, '') AS Ven_local, IFNULL(q.ven_NroGuia, '') AS NroGuia,
       IFNULL(q.ven_FechaVcto, '1900-01-01') AS FechaVcto, IFNULL(s.clised_nombre, '') AS ClienteSede,
       IFNULL(q.Ven_Observa, '') AS Observacion
FROM Cotizacion q
LEFT JOIN Documentos d ON d.doc_id = q.ven_doc_id
LEFT JOIN Clientes c ON c.cli_id = q.ven_cli_id
LEFT JOIN CondicionPago cp ON cp.cpag_id = q.ven_cpago_id
LEFT JOIN EstadoPago ep ON ep.epago_id = q.ven_epag_id
LEFT JOIN Estado e ON e.est_id = q.ven_est_id
LEFT JOIN Usuarios u ON u.us_id = q.ven_us_id
LEFT JOIN Locales l ON l.loc_id = q.ven_loc_id
LEFT JOIN ClienteSede s ON s.clised_id = q.ven_clisede_id;

DELIMITER //

-- FrmCotizacionNew's Generar Venta: an approved corporate quotation becomes a corporate sale (Proforma,
-- Registrado, Pendiente, as spVentas_Insert leaves one) with its lines in DTVentas, and the quotation
-- goes to state 2 (venta registrada). Returns the new ven_id; 0 when the quotation is not approved.
DROP PROCEDURE IF EXISTS spCotizar_GenerarVenta//
CREATE PROCEDURE spCotizar_GenerarVenta(p_CotizacionID BIGINT, p_UsuarioID INT)
BEGIN
  DECLARE v_id INT DEFAULT 0;
  IF EXISTS (SELECT 1 FROM Cotizacion WHERE ven_id = p_CotizacionID AND ven_estcoti_id = 4) THEN
    SELECT IFNULL(MAX(ven_id), 0) + 1 INTO v_id FROM Ventas;
    INSERT INTO Ventas (ven_id, ven_fecha, ven_oc, ven_coti_id, ven_doc_id, ven_cli_id, Ven_monto, ven_us_id, ven_loc_id,
           ven_cpago_id, ven_epag_id, ven_est_id, ven_incigv, ven_NroGuia, ven_FechaVcto, ven_observa, ven_clisede_id)
    SELECT v_id, NOW(), '', q.ven_id, 8, q.ven_cli_id, q.Ven_monto, p_UsuarioID,
           IFNULL(q.ven_loc_id, (SELECT us_loc_id FROM Usuarios WHERE us_id = p_UsuarioID)), q.ven_cpago_id, 1,
           (SELECT est_id FROM Estado WHERE est_tabla = 'Ventas' AND est_nombre = 'Registrado'),
           q.ven_incigv, '', q.ven_FechaVcto, LEFT(IFNULL(q.Ven_Observa, ''), 500), q.ven_clisede_id
    FROM Cotizacion q WHERE q.ven_id = p_CotizacionID;
    INSERT INTO DTVentas (dtven_ven_id, dtven_item, dtven_art_id, dtven_alm_id, dtven_cantidad, dtven_precio,
           dtven_descuento, dtven_valorunitario, dtven_subtotal, dtven_igv, dtven_total, dtven_observacion,
           dtven_factor, dtven_costounitario, dtven_costototal)
    SELECT v_id, IFNULL(d.dtcoti_item, 0), d.dtcoti_art_id, (SELECT ven_loc_id FROM Ventas WHERE ven_id = v_id),
           d.dtcoti_cantidad, d.dtcoti_precio, IFNULL(d.dtcoti_descuento, 0), IFNULL(d.dtcoti_valorunitario, 0),
           IFNULL(d.dtcoti_subtotal, 0), IFNULL(d.dtcoti_igv, 0), IFNULL(d.dtcoti_total, 0),
           LEFT(IFNULL(d.dtcoti_observa, ''), 200), IFNULL(d.dtcoti_factor, 1), IFNULL(d.dtcoti_costounitario, 0),
           IFNULL(d.dtcoti_costototal, 0)
    FROM DTCotizacion d WHERE d.dtcoti_coti_id = p_CotizacionID ORDER BY d.dtcoti_item;
    UPDATE Cotizacion SET ven_estcoti_id = 2 WHERE ven_id = p_CotizacionID;
  END IF;
  SELECT v_id AS VentaID;
END//

-- FrmRepCotizacionV2: the header of the printed corporate quotation (client, branch, seller, totals).
DROP PROCEDURE IF EXISTS spCotizar_Reporte//
CREATE PROCEDURE spCotizar_Reporte(p_CotizacionID INT)
BEGIN
  SELECT c.cli_nombre AS Cliente, IFNULL(NULLIF(s.Clised_direccion, ''), IFNULL(c.cli_direccion, '')) AS Direccion,
         IFNULL(NULLIF(s.clised_contacto, ''), IFNULL(c.Cli_contacto, '')) AS Contacto, c.cli_doc AS ClienteDocumento,
         IFNULL(s.clised_nombre, '') AS Sede, IFNULL(cp.cpag_nombre, '') AS CondicionPago,
         IFNULL(q.ven_subtotal, 0) AS SubTotal, IFNULL(q.ven_igv, 0) AS IGV, q.Ven_monto AS Total,
         IFNULL(q.ven_condiciones, '') AS Condiciones, IFNULL(q.Ven_Observa, '') AS Observaciones,
         IFNULL(CONCAT_WS(' ', e.emp_nombres, e.emp_appaterno, e.emp_apmaterno), '') AS Vendedor,
         CONCAT(q.ven_serie, '-', q.ven_numdoc) AS Numero, q.Ven_Fecha AS Fecha,
         IFNULL(e.emp_correo, '') AS VendedorCorreo, IFNULL(e.emp_telefono, '') AS VendedorTelefono
  FROM Cotizacion q
  JOIN Clientes c ON c.cli_id = q.ven_cli_id
  LEFT JOIN ClienteSede s ON s.clised_id = q.ven_clisede_id
  LEFT JOIN CondicionPago cp ON cp.cpag_id = q.ven_cpago_id
  LEFT JOIN T_EMPLEADOS e ON e.emp_id = q.ven_vendedor_id
  WHERE q.ven_id = p_CotizacionID AND q.ven_estcoti_id IS NOT NULL;
END//

-- FrmRepCotizacionV2: the lines as the report's DataSetCotiza reads them (V_DTCotizacion's shape); with
-- IGV included the line shows the price and amount with IGV, else the value and subtotal without it.
DROP PROCEDURE IF EXISTS spDTCotizar_Reporte//
CREATE PROCEDURE spDTCotizar_Reporte(p_CotizacionID INT)
BEGIN
  SELECT dtcoti_id, Articulo, Cantidad, CAST(IF(incigv, precioigv, PreciosinIgv) AS DECIMAL(18,4)) AS Precio,
         CAST(IF(incigv, Importe, subtotal) AS DECIMAL(18,2)) AS Importe, Presentacion, Art_id AS art_id, Observaitem, Foto
  FROM V_DTCotizacion
  WHERE Doc_id = p_CotizacionID
  ORDER BY dtcoti_id;
END//
DELIMITER ;

-- ==== Issue 12: articles, classes, prices, stock control and article search ====
DELIMITER //
-- A new article (FrmProducto): art_tipo keeps its default until the screen's next update; returns the new art_id.
DROP PROCEDURE IF EXISTS spArticulo_Insert//
CREATE PROCEDURE spArticulo_Insert(p_art_codigo VARCHAR(30), p_art_nombre VARCHAR(200), p_art_clas_id INT,
  p_art_mar_id INT, p_art_precioCompra DECIMAL(18,4), p_art_precioventa DECIMAL(18,2),
  p_art_precioventamayor DECIMAL(18,2), p_art_stockminimo DECIMAL(18,2), p_art_stock DECIMAL(18,2), p_art_um_id INT,
  p_art_pres_id INT, p_art_est_id INT, p_art_alerta INT, p_art_precioDistribuidor DECIMAL(18,2))
BEGIN
  INSERT INTO Articulos (art_codigo, art_nombre, art_clas_id, art_mar_id, art_precioCompra, art_precioventa,
         art_precioventamayor, art_stockminimo, art_stock, art_um_id, art_pres_id, art_est_id, art_alerta,
         art_precioDistribuidor)
  VALUES (p_art_codigo, p_art_nombre, p_art_clas_id, p_art_mar_id, IFNULL(p_art_precioCompra, 0), IFNULL(p_art_precioventa, 0),
         IFNULL(p_art_precioventamayor, 0), IFNULL(p_art_stockminimo, 0), IFNULL(p_art_stock, 0), p_art_um_id, p_art_pres_id,
         p_art_est_id, IFNULL(p_art_alerta, 0), IFNULL(p_art_precioDistribuidor, 0));
  SELECT LAST_INSERT_ID();
END//

-- The article's photo (FrmProducto); a NULL photo clears it.
DROP PROCEDURE IF EXISTS spArticuloimagen//
CREATE PROCEDURE spArticuloimagen(p_id INT, p_foto LONGBLOB)
  UPDATE Articulos SET art_foto = p_foto WHERE art_id = p_id//

-- Article classes (FrmClaseArticulos), called as text: spClases_insert id,'nombre'.
DROP PROCEDURE IF EXISTS spClases_insert//
CREATE PROCEDURE spClases_insert(p_clas_id INT, p_clas_nombre VARCHAR(100))
  INSERT INTO ClasesArt (clas_id, clas_nombre) VALUES (p_clas_id, p_clas_nombre)//

DROP PROCEDURE IF EXISTS spClases_update//
CREATE PROCEDURE spClases_update(p_clas_id INT, p_clas_nombre VARCHAR(100))
  UPDATE ClasesArt SET clas_nombre = p_clas_nombre WHERE clas_id = p_clas_id//
DELIMITER ;

-- ==== Issue 19: Dispatch guides from a sale, vehicles, start parameters, document search ====

-- FRMRegistroUnidades: 18 values in Vehiculos' column order, the id given by the program.
DELIMITER //
DROP PROCEDURE IF EXISTS sp_vehiculo_insert//
CREATE PROCEDURE sp_vehiculo_insert(p_id INT, p_fecha DATETIME, p_nro VARCHAR(20), p_placa VARCHAR(15), p_mar_id INT,
  p_mod_id INT, p_chasis VARCHAR(50), p_motor VARCHAR(50), p_anio INT, p_color VARCHAR(50), p_asientos DECIMAL(10,2),
  p_pax DECIMAL(10,2), p_tiposervicio VARCHAR(50), p_observacion VARCHAR(200), p_galonaje DECIMAL(10,2),
  p_tanqueo DECIMAL(10,2), p_gps VARCHAR(50), p_estado VARCHAR(20))
  INSERT INTO Vehiculos VALUES (p_id, p_fecha, p_nro, p_placa, p_mar_id, p_mod_id, p_chasis, p_motor, p_anio, p_color,
         p_asientos, p_pax, p_tiposervicio, p_observacion, p_galonaje, p_tanqueo, p_gps, p_estado)//

DROP PROCEDURE IF EXISTS sp_vehiculo_update//
CREATE PROCEDURE sp_vehiculo_update(p_id INT, p_fecha DATETIME, p_nro VARCHAR(20), p_placa VARCHAR(15), p_mar_id INT,
  p_mod_id INT, p_chasis VARCHAR(50), p_motor VARCHAR(50), p_anio INT, p_color VARCHAR(50), p_asientos DECIMAL(10,2),
  p_pax DECIMAL(10,2), p_tiposervicio VARCHAR(50), p_observacion VARCHAR(200), p_galonaje DECIMAL(10,2),
  p_tanqueo DECIMAL(10,2), p_gps VARCHAR(50), p_estado VARCHAR(20))
  UPDATE Vehiculos SET vehi_fecha = p_fecha, vehi_nro = p_nro, vehi_placa = p_placa, vehi_mar_id = p_mar_id,
         vehi_mod_id = p_mod_id, vehi_chasis = p_chasis, vehi_motor = p_motor, vehi_anio = p_anio, vehi_color = p_color,
         vehi_asientos = p_asientos, vehi_pax = p_pax, vehi_TipoServicio = p_tiposervicio,
         vehi_observacion = p_observacion, vehi_galonaje = p_galonaje, vehi_tanqueo = p_tanqueo, vehi_gps = p_gps,
         vehi_estado = p_estado
  WHERE vehi_id = p_id//
DELIMITER ;

-- FRMRegistroUnidades' search (filters Codigo, Placa) and its double-click, which reads columns 0-17 in this order.
CREATE OR REPLACE VIEW V_Vehiculos AS
SELECT v.vehi_id AS Codigo, v.vehi_fecha AS Fecha, v.vehi_nro AS Nro, v.vehi_placa AS Placa,
       IFNULL(m.Mar_Nombre, '') AS Marca, IFNULL(b.mod_nombre, '') AS Modelo, v.vehi_chasis AS Chasis,
       v.vehi_motor AS Motor, v.vehi_anio AS Anio, v.vehi_color AS Color, v.vehi_asientos AS Asientos,
       v.vehi_pax AS Pax, v.vehi_TipoServicio AS TipoServicio, v.vehi_observacion AS Observacion,
       v.vehi_galonaje AS Galonaje, v.vehi_tanqueo AS Tanqueo, v.vehi_gps AS GPS, v.vehi_estado AS Estado
FROM Vehiculos v
LEFT JOIN Marcas m ON m.mar_id = v.vehi_mar_id
LEFT JOIN ModeloBus b ON b.mod_id = v.vehi_mod_id;

-- FRMBuscarDocumento "GUIAREMISION": SELECT *, columns 0 guide id, 1 sale id, 2 client id, 5-18 and 20 hidden by
-- position; the double-click reads the rest by name (in the names' own case, for Mono's grid).
CREATE OR REPLACE VIEW V_GuiaVenta AS
SELECT g.Guia_id AS Guia, g.Guia_ven_id AS Venta, v.ven_cli_id AS Cli_id, g.Guia_serie AS Serie, g.Guia_nro AS numDoc,
       g.Guia_fechatraslado AS FechaT, IFNULL(g.Guia_ptopartida, '') AS dirO, IFNULL(uo.ubigeo_Departamento, '') AS DepaO,
       IFNULL(uo.ubigeo_Provincia, '') AS ProvO, IFNULL(uo.ubigeo_Distrito, '') AS DistO,
       IFNULL(g.Guia_ptollegada, '') AS dirD, IFNULL(ud.ubigeo_Departamento, '') AS DepaD,
       IFNULL(ud.ubigeo_Provincia, '') AS provD, IFNULL(ud.ubigeo_Distrito, '') AS distD,
       IFNULL(h.vehi_placa, '') AS placa, IFNULL(g.Guia_licencia, '') AS licencia,
       IFNULL(g.Guia_tipodocventa, '') AS TipoDocumento, IFNULL(m.mot_nombre, '') AS motivo,
       IFNULL(g.Guia_observacion, '') AS observacion, g.Guia_fechaemision AS FechaE, IFNULL(g.Guia_detalle, '') AS detalle,
       IFNULL(c.cli_nombre, '') AS cliente, IFNULL(c.cli_doc, '') AS rucCliente, IFNULL(e.est_nombre, '') AS estado,
       g.Guia_pesototal AS Pesototal, g.Guia_bultos AS Bultos, IFNULL(t.tipoDoc_ncorto, '') AS TipoDocCond,
       IFNULL(g.Guia_conddoc, '') AS NroDocCond, IFNULL(g.Guia_condnombres, '') AS NombreCond,
       IFNULL(g.Guia_condapellidos, '') AS ApellidosCond
FROM GuiaVenta g
LEFT JOIN Ventas v ON v.ven_id = g.Guia_ven_id
LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
LEFT JOIN Ubigeo uo ON uo.ubigeo_id = g.Guia_ubigeo_partida
LEFT JOIN Ubigeo ud ON ud.ubigeo_id = g.Guia_ubigeo_llegada
LEFT JOIN Vehiculos h ON h.vehi_id = g.Guia_vehi_id
LEFT JOIN MotivoTraslado m ON m.mot_id = g.Guia_mot_id
LEFT JOIN Estado e ON e.est_id = g.Guia_est_id
LEFT JOIN TipodocIdent t ON t.tipodoc_id = g.Guia_tipodoc_id;

-- Employees as the screens list them (user editing, transfers, delivery-note drivers; clsBd.llenaEmpleado):
-- EmpDatos and Emp_Datos are the same full name under the two spellings the code uses. The guide's driver
-- (FRMGuiaDeRemision.txtnroDocCond): TpDocIdenti goes into cboTipodocCond, whose items and lookup are TipodocIdent's
-- short names, so it is the name ('DNI'), not the code. Defined here, after TipodocIdent.
CREATE OR REPLACE VIEW V_Empleados AS
SELECT e.emp_id, CONCAT_WS(' ', e.emp_nombres, e.emp_appaterno, e.emp_apmaterno) AS EmpDatos,
       CONCAT_WS(' ', e.emp_nombres, e.emp_appaterno, e.emp_apmaterno) AS Emp_Datos, e.emp_cargo AS Cargo,
       e.emp_estado AS Estado, t.tipoDoc_ncorto AS TpDocIdenti, e.emp_nrodoc AS NroDoc, e.emp_nombres AS Nombres,
       e.emp_appaterno AS ApPaterno, e.emp_apmaterno AS ApMaterno, e.emp_catlicencia AS CatLicencia,
       e.emp_licencia AS NroLicencia
FROM T_EMPLEADOS e
LEFT JOIN TipodocIdent t ON t.tipodoc_id = e.emp_tipodoc_id;

-- ==== Issue 14: customer branches, suppliers and their accounts, users, a customer's sales, the day's liquidation ====

-- Each district with its 'Departamento-Provincia-Distrito' key, the text FrmProveedor builds from its three combos.
CREATE OR REPLACE VIEW V_Ubigeo AS
SELECT ubigeo_id, CONCAT(ubigeo_Departamento, '-', ubigeo_Provincia, '-', ubigeo_Distrito) AS Ubigeo,
       ubigeo_Departamento AS Departamento, ubigeo_Provincia AS Provincia, ubigeo_Distrito AS Distrito
FROM Ubigeo;

-- Suppliers with their place; columns in the order FrmProveedor's grid reads them by position.
CREATE OR REPLACE VIEW V_Proveedor AS
SELECT p.prov_id AS Prov_id, p.prov_doc AS nROrUC, p.prov_nombre AS Proveedor, IFNULL(p.prov_contacto, '') AS Contacto,
       IFNULL(p.prov_direccion, '') AS Direccion, IFNULL(p.prov_telefono, '') AS Telefono,
       IFNULL(p.prov_correo, '') AS Correo, p.prov_estado AS Estado, IFNULL(u.ubigeo_Departamento, '') AS Departamento,
       IFNULL(u.ubigeo_Provincia, '') AS Provincia, IFNULL(u.ubigeo_Distrito, '') AS Distrito
FROM Proveedores p
LEFT JOIN Ubigeo u ON u.ubigeo_id = p.prov_ubigeo_id;

-- A customer's sales, as frmConsultaVentasCliente lists them; FECHA is the day, which the screen's bounds include.
CREATE OR REPLACE VIEW V_Ventas AS
SELECT v.ven_id AS ID, CAST(v.ven_fecha AS DATE) AS FECHA, IFNULL(c.cli_doc, '') AS RUC, IFNULL(c.cli_nombre, '') AS CLIENTE,
       v.ven_serie AS Serie, v.ven_numdoc AS NumDoc, v.Ven_monto AS Monto, IFNULL(e.est_nombre, '') AS Estado
FROM Ventas v
LEFT JOIN Clientes c ON c.cli_id = v.ven_cli_id
LEFT JOIN Estado e ON e.est_id = v.ven_est_id;

DELIMITER //
-- The supplier's id is the next one (FrmProveedor reads max(prov_id) but does not pass it).
DROP PROCEDURE IF EXISTS sp_Provee_insert//
CREATE PROCEDURE sp_Provee_insert(p_nombre VARCHAR(150), p_ruc VARCHAR(15), p_contacto VARCHAR(100), p_ubigeo_id INT,
  p_direccion VARCHAR(200), p_telefono VARCHAR(30), p_correo VARCHAR(100), p_estado VARCHAR(20))
  INSERT INTO Proveedores (prov_id, prov_nombre, prov_doc, prov_contacto, prov_ubigeo_id, prov_direccion, prov_telefono,
                           prov_correo, prov_estado)
  SELECT IFNULL(MAX(prov_id), 0) + 1, p_nombre, p_ruc, p_contacto, p_ubigeo_id, p_direccion, p_telefono, p_correo, p_estado
  FROM Proveedores//

DROP PROCEDURE IF EXISTS sp_Provee_update//
CREATE PROCEDURE sp_Provee_update(p_prov_id INT, p_nombre VARCHAR(150), p_ruc VARCHAR(15), p_contacto VARCHAR(100),
  p_ubigeo_id INT, p_direccion VARCHAR(200), p_telefono VARCHAR(30), p_correo VARCHAR(100), p_estado VARCHAR(20))
  UPDATE Proveedores SET prov_nombre = p_nombre, prov_doc = p_ruc, prov_contacto = p_contacto, prov_ubigeo_id = p_ubigeo_id,
         prov_direccion = p_direccion, prov_telefono = p_telefono, prov_correo = p_correo, prov_estado = p_estado
  WHERE prov_id = p_prov_id//

-- us_id 0 adds the user with the next id (cash box and role take their defaults); any other id updates that user.
DROP PROCEDURE IF EXISTS spUsuario_insert//
CREATE PROCEDURE spUsuario_insert(p_us_id INT, p_emp_id INT, p_usuario VARCHAR(30), p_clave VARCHAR(50),
  p_clave2 VARCHAR(50), p_area VARCHAR(30), p_coperaciones VARCHAR(30), p_nivel TINYINT UNSIGNED, p_loc_id INT,
  p_estado VARCHAR(20))
BEGIN
  IF p_us_id = 0 THEN
    INSERT INTO Usuarios (us_id, us_emp_id, us_usuario, us_clave, us_clave2, us_area, us_coperaciones, us_nivel,
                          us_loc_id, us_estado)
    SELECT IFNULL(MAX(us_id), 0) + 1, p_emp_id, p_usuario, p_clave, p_clave2, p_area, p_coperaciones, p_nivel,
           p_loc_id, p_estado
    FROM Usuarios;
  ELSE
    UPDATE Usuarios SET us_emp_id = p_emp_id, us_usuario = p_usuario, us_clave = p_clave, us_clave2 = p_clave2,
           us_area = p_area, us_coperaciones = p_coperaciones, us_nivel = p_nivel, us_loc_id = p_loc_id,
           us_estado = p_estado
    WHERE us_id = p_us_id;
  END IF;
END//
DELIMITER ;

-- ==== Issue 17: sales, quick-sale tickets, payments and the day's settlement ====
-- Frmparametros: the series and printer of each document of a local, listed as 'SERIE|PRINTER'.
CREATE TABLE IF NOT EXISTS ImpresoraSerie (
  imps_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  imps_local VARCHAR(50) NOT NULL,
  imps_documento VARCHAR(50) NOT NULL,
  imps_serie VARCHAR(10) NOT NULL,
  imps_impresora VARCHAR(100) NOT NULL
);

DELIMITER //

DROP PROCEDURE IF EXISTS spImpresoraSerie//
CREATE PROCEDURE spImpresoraSerie(p_local VARCHAR(50), p_documento VARCHAR(50))
  SELECT CONCAT(imps_serie, '|', imps_impresora) AS impresora
  FROM ImpresoraSerie WHERE imps_local = p_local AND imps_documento = p_documento
  ORDER BY imps_id//

-- FRMRegistroVentas: the sale header with the id the screen gives. Arguments by position: id, date (the
-- screen's culture text dd/MM/yyyy, or ISO), O/C, quotation, document, series, number, client, amount, user,
-- store, payment term, payment state, state, IGV included 1/0, guide, due date yyyyMMdd ('19000101' = none),
-- comment, credit flag ('false', 'true' = detracción, 'Retencion').
DROP PROCEDURE IF EXISTS sp_venta_insert//
CREATE PROCEDURE sp_venta_insert(p_id INT, p_fecha VARCHAR(30), p_oc VARCHAR(50), p_coti_id INT, p_doc_id INT,
  p_serie VARCHAR(10), p_numdoc VARCHAR(20), p_cli_id INT, p_monto DECIMAL(18,2), p_us_id INT, p_loc_id INT,
  p_cpag_id INT, p_epag_id INT, p_est_id INT, p_incigv INT, p_guia VARCHAR(30), p_fechavcto VARCHAR(10),
  p_comentario VARCHAR(500), p_credito VARCHAR(20))
  INSERT INTO Ventas (ven_id, ven_fecha, ven_oc, ven_coti_id, ven_doc_id, ven_serie, ven_numdoc, ven_cli_id, Ven_monto,
         ven_us_id, ven_loc_id, ven_cpago_id, ven_epag_id, ven_est_id, ven_incigv, ven_NroGuia, ven_FechaVcto,
         ven_observa, ven_credito)
  VALUES (p_id, IFNULL(STR_TO_DATE(p_fecha, IF(p_fecha LIKE '__/__/____%', '%d/%m/%Y', '%Y-%m-%d')), NOW()), p_oc,
          p_coti_id, p_doc_id, p_serie, p_numdoc, p_cli_id, p_monto, p_us_id, p_loc_id, p_cpag_id, p_epag_id, p_est_id,
          p_incigv, p_guia, IF(p_fechavcto = '19000101', NULL, STR_TO_DATE(p_fechavcto, '%Y%m%d')), p_comentario,
          p_credito)//

DROP PROCEDURE IF EXISTS sp_venta_update//
CREATE PROCEDURE sp_venta_update(p_id INT, p_fecha VARCHAR(30), p_oc VARCHAR(50), p_coti_id INT, p_doc_id INT,
  p_serie VARCHAR(10), p_numdoc VARCHAR(20), p_cli_id INT, p_monto DECIMAL(18,2), p_us_id INT, p_loc_id INT,
  p_cpag_id INT, p_epag_id INT, p_est_id INT, p_incigv INT, p_guia VARCHAR(30), p_fechavcto VARCHAR(10),
  p_comentario VARCHAR(500), p_credito VARCHAR(20))
  UPDATE Ventas SET ven_fecha = IFNULL(STR_TO_DATE(p_fecha, IF(p_fecha LIKE '__/__/____%', '%d/%m/%Y', '%Y-%m-%d')), ven_fecha),
         ven_oc = p_oc, ven_coti_id = p_coti_id, ven_doc_id = p_doc_id, ven_serie = p_serie, ven_numdoc = p_numdoc,
         ven_cli_id = p_cli_id, Ven_monto = p_monto, ven_us_id = p_us_id, ven_loc_id = p_loc_id,
         ven_cpago_id = p_cpag_id, ven_epag_id = p_epag_id, ven_est_id = p_est_id, ven_incigv = p_incigv,
         ven_NroGuia = p_guia, ven_FechaVcto = IF(p_fechavcto = '19000101', NULL, STR_TO_DATE(p_fechavcto, '%Y%m%d')),
         ven_observa = p_comentario, ven_credito = p_credito
  WHERE ven_id = p_id//

-- FRMRegistroVentas: the sale's amount from its lines, written and returned.
DROP PROCEDURE IF EXISTS spVenta_updatemonto//
CREATE PROCEDURE spVenta_updatemonto(p_ven_id INT)
BEGIN
  UPDATE Ventas SET Ven_monto = (SELECT IFNULL(SUM(inv_precio * inv_cantidad), 0) FROM Inventario
                                 WHERE inv_tipoInv_id = 2 AND inv_Doc_id = p_ven_id)
  WHERE ven_id = p_ven_id;
  SELECT Ven_monto FROM Ventas WHERE ven_id = p_ven_id;
END//

-- REPRegVentas: the sale's lines for INFRegVentas.rdlc; p_igv 1 = prices with IGV, 0 = without.
DROP PROCEDURE IF EXISTS sp_inventario_verdatos//
CREATE PROCEDURE sp_inventario_verdatos(p_ven_id INT, p_igv INT)
  SELECT Cantidad, Presentacion, Articulo, ROUND(IF(p_igv = 1, Precio, PreciosinIgv), 2) AS Precio,
         ROUND(IF(p_igv = 1, Importe, subtotal), 2) AS Importe
  FROM V_Inventario WHERE Doc_id = p_ven_id AND TipoInventario = 'Ventas'
  ORDER BY inv_id//

DELIMITER ;
