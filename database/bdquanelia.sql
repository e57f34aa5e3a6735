-- BDQUANELIA, the second database (claseBD.consultaRUCNubefact): each taxpayer found by the RUC lookup
-- is kept here through sp_tsunat_insert, one row per RUC, refreshed by each new lookup.
CREATE TABLE TSunatContribuyente (
  ruc VARCHAR(11) NOT NULL PRIMARY KEY,
  nombre_o_razon_social VARCHAR(200), estado_del_contribuyente VARCHAR(30), condicion_de_domicilio VARCHAR(30),
  ubigeo VARCHAR(6), tipo_de_via VARCHAR(30), nombre_de_via VARCHAR(100), codigo_de_zona VARCHAR(30),
  tipo_de_zona VARCHAR(30), numero VARCHAR(20), interior VARCHAR(20), lote VARCHAR(20), dpto VARCHAR(20),
  manzana VARCHAR(20), kilometro VARCHAR(20), departamento VARCHAR(50), provincia VARCHAR(50), distrito VARCHAR(50),
  direccion VARCHAR(200), direccion_completa VARCHAR(300), ultima_actualizacion VARCHAR(30)
);

CREATE PROCEDURE sp_tsunat_insert(p_ruc VARCHAR(11), p_razon VARCHAR(200), p_estado VARCHAR(30), p_condicion VARCHAR(30),
  p_ubigeo VARCHAR(6), p_tipo_via VARCHAR(30), p_nombre_via VARCHAR(100), p_cod_zona VARCHAR(30), p_tipo_zona VARCHAR(30),
  p_numero VARCHAR(20), p_interior VARCHAR(20), p_lote VARCHAR(20), p_dpto VARCHAR(20), p_manzana VARCHAR(20),
  p_kilometro VARCHAR(20), p_departamento VARCHAR(50), p_provincia VARCHAR(50), p_distrito VARCHAR(50),
  p_direccion VARCHAR(200), p_direccion_completa VARCHAR(300), p_actualizacion VARCHAR(30))
  REPLACE INTO TSunatContribuyente VALUES (p_ruc, p_razon, p_estado, p_condicion, p_ubigeo, p_tipo_via, p_nombre_via,
    p_cod_zona, p_tipo_zona, p_numero, p_interior, p_lote, p_dpto, p_manzana, p_kilometro, p_departamento, p_provincia,
    p_distrito, p_direccion, p_direccion_completa, p_actualizacion);
