-- Rows needed to log in: a store, the terminal of the shipped Config.txt (CAJA01), and user admin/admin.
INSERT INTO Locales (loc_id, Loc_Nombre, loc_TipoArea, loc_estado, loc_codestab)
VALUES (1, 'Tienda Principal', 'Tienda', 'Activo', '0000');

INSERT INTO Series (terminal, serie_doc_id, serie_printer, serie_numero, TipoDoc, Nro)
VALUES ('CAJA01', 1, 'IMP-FACTURAS', 1, 'FACTURA', NULL);

INSERT INTO T_EMPLEADOS (emp_id, emp_tipodoc_id, emp_nrodoc, emp_nombres, emp_appaterno, emp_apmaterno, emp_cargo, emp_estado)
VALUES (1, 1, '10000001', 'Administrador', 'Del', 'Sistema', 'Administrador', 'Activo');

INSERT INTO Usuarios (us_id, us_emp_id, us_usuario, us_clave, us_clave2, us_area, us_coperaciones, us_nivel, us_loc_id, us_caja_id, us_rol, us_estado)
VALUES (1, 1, 'admin', 'admin', 'admin', 'TODOS', 'ADMINISTRACION', 1, 1, 1, 1, 'Activo');

INSERT INTO ParametroTributario (partrib_id, partrib_nombre, partrib_tasa)
VALUES (1, 'IGV', 18), (2, 'Retencion', 3), (3, 'Detraccion', 15);

-- Reference rows the screens assume (ids and names the code hard-codes).
INSERT INTO Series (terminal, serie_doc_id, serie_printer, serie_numero, TipoDoc, Nro)
VALUES ('CAJA01', 2, 'IMP-FACTURAS', 1, 'BOLETA', NULL),
       ('CAJA01', 4, 'IMP-TICKETS', 999, 'VENTA LIBRE', NULL),
       ('CAJA01', 13, 'IMP-FACTURAS', 1, 'GUIA DE REMISION', 'T001');

INSERT INTO Documentos (doc_id, doc_nombre) VALUES
  (1, 'Factura'), (2, 'Boleta'), (3, 'Otros'), (4, 'Venta Libre'), (5, 'FacturaElectronica'),
  (6, 'BoletaElectronica'), (7, 'Nota de Credito'), (8, 'Proforma'), (13, 'Guia Traslado');

-- 6 Facturado, 13 pending payment and 14 paid POS sale are fixed by the code; 1 = active article.
INSERT INTO Estado (est_id, est_nombre, est_tabla) VALUES
  (1, 'Activo', 'Articulo'), (2, 'Inactivo', 'Articulo'),
  (3, 'Registrado', 'Ventas'), (4, 'Confirmado', 'Ventas'), (5, 'Anulado', 'Ventas'), (6, 'Facturado', 'Ventas'),
  (7, 'ANULADO X NC', 'Ventas'), (8, 'Venta Registrada', 'Cotizacion'), (9, 'Cotizacion', 'Cotizacion'),
  (10, 'En Guia', 'GuiaRemision'), (13, 'Pendiente de Pago', 'Ventas'), (14, 'Pagado', 'Ventas');

INSERT INTO CondicionPago (cpag_id, cpag_nombre, cpag_dias) VALUES
  (1, 'Contado', 0), (2, 'Credito 15 dias', 15), (3, 'Credito 30 dias', 30);

INSERT INTO FormaPago (fpago_id, fpago_nombre) VALUES
  (1, 'EFECTIVO'), (2, 'TARJETA'), (3, 'TRANSFERENCIA');

INSERT INTO TipoInventario (TipoInv_id, TipoInv_Nombre, TipoInv_Mov, tipoinv_codSunat, agrupacion) VALUES
  (1, 'Compras', 1, '02', NULL), (2, 'Ventas', 2, '01', NULL),
  (3, 'Ingreso por ajuste', 1, '28', NULL), (4, 'Salida por ajuste', 2, '28', NULL),
  (5, 'Pedido', 1, '11', NULL), (6, 'Transferencia', 2, '11', 'Transferencia');

INSERT INTO Clientes (cli_id, cli_nombre, cli_doc, cli_direccion, Cli_contacto, cli_telefono, cli_correo, cli_estado) VALUES
  (1, 'Generico', '00000000', '', '', '', '', 'Activo'),
  (2, 'Comercial Andina SAC', '20512345678', 'Av. Arequipa 1234, Lima', 'Rosa Quispe', '014567890', 'ventas@andina.pe', 'Activo'),
  (3, 'Juan Perez Rojas', '41234567', 'Jr. Puno 456, Lima', '', '987654321', '', 'Activo');

INSERT INTO ClienteSede (clised_id, clised_cli_id, clised_nombre, Clised_direccion, clised_contacto, clised_telefono, clised_correo, clised_estado) VALUES
  (1, 2, 'Andina - Sede Central', 'Av. Arequipa 1234, Lima', 'Rosa Quispe', '014567890', 'ventas@andina.pe', 'Activo');

INSERT INTO ClasesArt (clas_id, clas_nombre) VALUES (1, 'Utiles de Oficina'), (2, 'Papeleria');
INSERT INTO Marcas (mar_id, Mar_Nombre) VALUES (1, 'Faber-Castell'), (2, 'Standford');
INSERT INTO UnidadMedida (unim_id, unim_nombre, unim_ncorto) VALUES (1, 'Unidad', 'UND'), (2, 'Caja', 'CJA');
INSERT INTO Presentacion (pres_id, pres_nombre) VALUES (1, 'Unidad'), (2, 'Caja x 12');

INSERT INTO Articulos (art_id, art_codigo, art_nombre, art_clas_id, art_mar_id, art_um_id, art_pres_id, art_est_id, art_tipo,
                       art_precioCompra, art_precioventa, art_precioventamayor, art_precioDistribuidor, art_stock, art_stockminimo) VALUES
  (1, 'PR000000001', 'LAPICERO AZUL', 1, 1, 1, 1, 1, 'PR', 0.50, 1.00, 0.90, 0.80, 120, 20),
  (2, 'PR000000002', 'CUADERNO A4 100 HOJAS', 2, 2, 1, 1, 1, 'PR', 3.20, 5.50, 5.00, 4.80, 8, 10),
  (3, 'PR000000003', 'PAPEL BOND A4 X 500', 2, 2, 2, 2, 1, 'PR', 12.00, 18.00, 17.00, 16.50, 0, 5);

INSERT INTO Ubigeo (ubigeo_id, ubigeo_Departamento, ubigeo_Provincia, ubigeo_Distrito) VALUES
  (40101, 'AREQUIPA', 'AREQUIPA', 'AREQUIPA'), (70101, 'CALLAO', 'CALLAO', 'CALLAO'),
  (150101, 'LIMA', 'LIMA', 'LIMA'), (150122, 'LIMA', 'LIMA', 'MIRAFLORES'),
  (150132, 'LIMA', 'LIMA', 'SAN JUAN DE LURIGANCHO');

INSERT INTO Proveedores (prov_id, prov_nombre, prov_doc, prov_contacto, prov_ubigeo_id, prov_direccion, prov_telefono, prov_correo, prov_estado) VALUES
  (1, 'Distribuidora Lima SAC', '20100100101', 'Carlos Ramos', 150101, 'Av. Colonial 500', '013334444', 'compras@dlima.pe', 'Activo'),
  (2, 'Papelera del Sur EIRL', '20400400401', 'Ana Torres', 40101, 'Calle Mercaderes 120', '054223344', 'ventas@psur.pe', 'Activo');

INSERT INTO Bancos (ban_id, ban_nombre) VALUES (1, 'BCP'), (2, 'BBVA');
INSERT INTO TiposCuenta (tpc_id, tpc_nombre) VALUES (1, 'Ahorros'), (2, 'Corriente');
INSERT INTO CuentaProv VALUES (1, 1, 1, 2, '191-1234567-0-11', 'Distribuidora Lima SAC', 1, 'Activo');

INSERT INTO Cajas VALUES (1, 'Caja Tienda', 'Caja de la tienda principal', 'Activo', '1-4'),
                         (2, 'Banco BCP Soles', 'Cta. Cte. 191-7654321-0-22', 'Activo', '1-4');

INSERT INTO CCostos (cc_id, cc_nombre, cc_estado, cc_sede) VALUES
  (0, 'Ninguno', 'Activo', ''), (1, 'General', 'Activo', ''),
  (2, 'Tienda', 'Activo', 'Lima'), (3, 'Administracion', 'Activo', 'Lima');

INSERT INTO TIPODOCUMENTO (tipodoc_id, tipodoc_nombre, tipodoc_ncorto, tipodoc_nivelacceso) VALUES
  (1, 'Factura', 'FAC', '1-2-3-4-5'), (2, 'Boleta', 'BOL', '1-2-3-4-5'), (3, 'Recibo', 'REC', '1-2-3-4-5'),
  (4, 'Voucher', 'VOU', '1-2-3-4-5');

INSERT INTO CLASEGRESO VALUES (1, 'Gastos Operativos'), (2, 'Gastos Administrativos');
INSERT INTO Claseingreso VALUES (1, 'Ventas'), (2, 'Otros Ingresos');

INSERT INTO TIPOINGRESO VALUES (1, 'Transferencia', 2, 'Activo', '1-2-3-4-5'),
                               (2, 'Cobranza', 1, 'Activo', '1-2-3-4-5'),
                               (3, 'Aporte de Capital', 2, 'Activo', '1-2-3-4-5');
INSERT INTO TIPOEGRESO VALUES (1, 'Transferencia', 2, 'Activo', '1-2-3-4-5'), (2, 'Por Rendir', 1, 'Activo', '1-2-3-4-5'),
                              (3, 'Detraccion', 2, 'Activo', '1-2-3-4-5'), (4, 'Retencion', 2, 'Activo', '1-2-3-4-5'),
                              (5, 'Nota Credito', 2, 'Activo', '1-2-3-4-5'), (6, 'Factoring', 2, 'Activo', '1-2-3-4-5'),
                              (7, 'Pago a Proveedores', 1, 'Activo', '1-2-3-4-5');
INSERT INTO SubTipoMovimientos VALUES (1, 'Ninguno', 0, 'Ingreso', 'Activo'), (2, 'Efectivo', 2, 'Ingreso', 'Activo'),
                                      (3, 'Ninguno', 0, 'Egreso', 'Activo');

INSERT INTO CondicionesVenta (cond_id, cond_nombre, cond_estado) VALUES
  (1, 'Precios expresados en soles, incluyen IGV.', 'Activo'),
  (2, 'Validez de la oferta: 15 dias calendario.', 'Activo'),
  (3, 'Entrega: inmediata, previa confirmacion de stock.', 'Activo'),
  (4, 'Lugar de entrega: en almacen del cliente (Lima Metropolitana).', 'Activo'),
  (5, 'Forma de pago: contado contra entrega.', 'Activo');

INSERT INTO EstadoPago (epago_id, epago_nombre) VALUES (1, 'Pendiente'), (2, 'Cancelado Parcial'), (3, 'Cancelado Total');

-- Opening balances: an article with no warehouse row yet has its stock at store 1.
INSERT INTO SaldoArticulo (sald_art_id, sald_alm_id, sald_cantidad, sald_costo)
SELECT art_id, 1, art_stock, art_precioCompra FROM Articulos a
WHERE NOT EXISTS (SELECT 1 FROM SaldoArticulo s WHERE s.sald_art_id = a.art_id);

INSERT INTO InventarioVigente (inv_id) SELECT art_id FROM Articulos;

-- The central warehouse the store orders are dispatched from (Frmguiasdespacho looks it up by this name),
-- and the entry side of a transfer (the exit side is the 'Transferencia' type).
INSERT INTO Locales (loc_id, Loc_Nombre, loc_TipoArea, loc_estado, loc_codestab)
VALUES (2, 'AlmacenCentral', 'Almacen', 'Activo', '0000');

INSERT INTO TipoInventario (TipoInv_id, TipoInv_Nombre, TipoInv_Mov, tipoinv_codSunat, agrupacion)
VALUES (7, 'Ingreso por transferencia', 1, '11', 'Transferencia');

INSERT INTO MotivoTraslado (mot_id, mot_nombre) VALUES
  (1, 'VENTA'), (2, 'COMPRA'), (4, 'TRASLADO ENTRE ESTABLECIMIENTOS DE LA MISMA EMPRESA'),
  (8, 'IMPORTACION'), (9, 'EXPORTACION'), (13, 'OTROS');

INSERT INTO TipodocIdent (tipodoc_id, tipoDoc_ncorto, tipodoc_nombre) VALUES
  (1, 'DNI', 'DOCUMENTO NACIONAL DE IDENTIDAD'), (4, 'CE', 'CARNET DE EXTRANJERIA'),
  (6, 'RUC', 'REGISTRO UNICO DE CONTRIBUYENTES'), (7, 'PAS', 'PASAPORTE');

-- ==== Issue 19: Dispatch guides from a sale, vehicles, start parameters, document search ====
-- A driver for the remission guide (FRMGuiaDeRemision finds him by his DNI in v_Empleados; the licence has 9 or more characters).
INSERT INTO T_EMPLEADOS (emp_tipodoc_id, emp_nrodoc, emp_nombres, emp_appaterno, emp_apmaterno, emp_cargo, emp_catlicencia, emp_licencia, emp_estado)
VALUES (1, '41234567', 'Luis', 'Rojas', 'Salas', 'Conductor', 'A-IIb', 'Q41234567', 'Activo');
-- ==== Issue 13: stock entries and exits, transfers, store orders, dispatch and the stock grid ====
-- A second warehouse, so that a transfer between two warehouses (FrmTransferencias) can be made from the start.
INSERT INTO Locales (loc_id, Loc_Nombre, loc_TipoArea, loc_estado, loc_codestab)
VALUES (3, 'Almacen Secundario', 'Almacen', 'Activo', '0000');
-- ==== Issue 17: sales, quick-sale tickets, payments and the day's settlement ====
-- Frmparametros' series and printers (the proforma series must be 999; the order ticket goes to the default printer).
INSERT INTO ImpresoraSerie (imps_local, imps_documento, imps_serie, imps_impresora) VALUES
  ('AlmacenCentral', 'Factura de Venta', 'F001', 'IMP-FACTURAS'),
  ('AlmacenCentral', 'Boleta de Venta', 'B001', 'IMP-FACTURAS'),
  ('AlmacenCentral', 'Guia de Remision', 'T001', 'IMP-FACTURAS'),
  ('AlmacenCentral', 'Proforma', '999', 'PDF');
