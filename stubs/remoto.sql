-- Stands in for the exchange database ("base de intercambio") of the conf_remoto settings: the
-- outside MySQL server through which delivery notes reach the businesses enabled for remote
-- update (class_ConexionRemota.Enviar_Productos_NUBE, RecuperoEstadoRemoto, ProbarConexionREMOTA)
-- and whose update log SUCESOS_REMOTO_LIST shows. Only the tables and columns the code uses.
-- LanteVia.sh --setup loads it once into the database scc_intercambio on this machine.

-- One row per product of a delivery note sent to a business (negocio_dest) in the exchange.
CREATE TABLE productos_remito (
  prod_id varchar(150) NOT NULL,
  prod_descrip varchar(500) NOT NULL DEFAULT '',
  prod_precos double NOT NULL DEFAULT 0,
  iva_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_pre1 double NOT NULL DEFAULT 0,
  prod_pre2 double NOT NULL DEFAULT 0,
  prod_pre3 double NOT NULL DEFAULT 0,
  prod_pre4 double NOT NULL DEFAULT 0,
  prod_rent1 double NOT NULL DEFAULT 0,
  prod_rent2 double NOT NULL DEFAULT 0,
  prod_rent3 double NOT NULL DEFAULT 0,
  prod_rent4 double NOT NULL DEFAULT 0,
  prod_stock_act double NOT NULL DEFAULT 0,
  rubro_id int(10) unsigned NOT NULL DEFAULT 1,
  marca_id int(10) unsigned NOT NULL DEFAULT 1,
  prov_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_cod_alternativo varchar(150) NOT NULL DEFAULT '',
  prod_ubicacion varchar(150) NOT NULL DEFAULT '',
  prod_cod_bulto varchar(150) NOT NULL DEFAULT '',
  prod_cant_bulto double NOT NULL DEFAULT 0,
  prod_habilitado varchar(2) NOT NULL DEFAULT 'SI',
  prod_observaciones varchar(2000) NOT NULL DEFAULT '',
  prod_alerta varchar(2) NOT NULL DEFAULT 'NO',
  prod_precio_manual varchar(2) NOT NULL DEFAULT 'NO',
  usar_rentabilidad varchar(2) NOT NULL DEFAULT 'NO',
  talle_id int(10) unsigned NOT NULL DEFAULT 1,
  color_id int(10) unsigned NOT NULL DEFAULT 1,
  cant_recibidos double NOT NULL DEFAULT 0,
  rubro_desc varchar(150) NOT NULL DEFAULT '',
  marca_desc varchar(150) NOT NULL DEFAULT '',
  prov_desc varchar(150) NOT NULL DEFAULT '',
  talle_desc varchar(150) NOT NULL DEFAULT '',
  color_desc varchar(150) NOT NULL DEFAULT '',
  negocio_dest varchar(60) NOT NULL DEFAULT '',
  fecha_upload datetime NOT NULL,
  remito_scci varchar(45) NOT NULL,
  estado varchar(45) NOT NULL DEFAULT '' COMMENT 'Estado del remito en el negocio destino',
  KEY idx_remito (negocio_dest, remito_scci)
) ENGINE=InnoDB;

CREATE TABLE config (
  fecha_ult_act datetime DEFAULT NULL
) ENGINE=InnoDB;

-- Enviar_Productos_NUBE updates config without a WHERE, so the table keeps one row.
INSERT INTO config (fecha_ult_act) VALUES (NULL);

CREATE TABLE logs_actualizaciones (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  tipo varchar(500) NOT NULL DEFAULT '',
  usuario varchar(45) NOT NULL DEFAULT '',
  host varchar(100) NOT NULL DEFAULT '',
  cant_art double NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB;
