-- Base schema of the scc_inventarios database (MySQL / MariaDB), loaded once into an empty database.
-- It holds what mod_declaraciones.Actualizo_Version_del_Sistema takes as already there, and what no
-- upgrade step creates. The columns, tables and views that the steps add are left to the upgrade,
-- which runs on the first login because the stored version (table version) is below
-- vsistema_version. Exceptions, so that every step and the views it rebuilds work:
--   negocios, conf_local, factura_notas_credito: created here because the code needs columns no
--     step adds (prefijo/stock_cont, pto_venta, pto_venta/iva*/codigo_afip); the steps that create
--     them are then skipped, the steps that add columns to them still run.
--   productos_dep: needed by view_productos_dep; dep_id holds the place code ("NEG1"), so it is text.
--   factura_cliente.clie_telefono2: the views written by the transportista and productos_imagen
--     steps already name it, and those steps run before the one that adds it.
--   version: the stored version, seeded with the value the version step writes.
-- Column order matters where the code reads SELECT * by position (usuarios, conf_com,
-- config_tickets, perfiles).

ALTER DATABASE CHARACTER SET latin1 COLLATE latin1_swedish_ci;

-- ---------------------------------------------------------------- configuration

CREATE TABLE version (
  version varchar(10) NOT NULL DEFAULT '2.0.2',
  PRIMARY KEY (version)
) ENGINE=InnoDB COMMENT='Version del Sistema';

CREATE TABLE conf_com (
  com_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  com_nombre varchar(150) NOT NULL DEFAULT '',
  com_direccion varchar(150) NOT NULL DEFAULT '',
  com_telefono varchar(100) NOT NULL DEFAULT '',
  com_cuit varchar(20) NOT NULL DEFAULT '',
  com_host varchar(100) NOT NULL DEFAULT '',
  com_host_usu varchar(50) NOT NULL DEFAULT '',
  com_host_pas varchar(50) NOT NULL DEFAULT '',
  com_host_sinc varchar(5) NOT NULL DEFAULT '0',
  com_emp_cod varchar(20) NOT NULL DEFAULT '0',
  com_ib varchar(50) NOT NULL DEFAULT '',
  com_iniact varchar(20) NOT NULL DEFAULT '',
  PRIMARY KEY (com_id)
) ENGINE=InnoDB COMMENT='Datos del comercio';

CREATE TABLE conf_codebar (
  cod_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  cod_visua_alta_venta tinyint(3) NOT NULL DEFAULT 0,
  cod_tamanio_font_alta int(11) NOT NULL DEFAULT 9,
  cod_margen_sup double NOT NULL DEFAULT 0,
  cod_margen_izq double NOT NULL DEFAULT 0,
  PRIMARY KEY (cod_id)
) ENGINE=InnoDB;

CREATE TABLE conf_sistema (
  sys_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  sys_cant_decimales int(11) NOT NULL DEFAULT 2,
  sys_cant_dias int(11) NOT NULL DEFAULT 30,
  sys_control_caja varchar(20) NOT NULL DEFAULT 'NO' COMMENT 'NO / UNICA / NEGOCIO',
  sys_impresora_factura_a varchar(250) NOT NULL DEFAULT 'Impresora por defecto',
  sys_impresora_factura_b varchar(250) NOT NULL DEFAULT 'Impresora por defecto',
  sys_impresora_remito varchar(250) NOT NULL DEFAULT 'Impresora por defecto',
  sys_cantidad_factura_a int(11) NOT NULL DEFAULT 1,
  sys_cantidad_factura_b int(11) NOT NULL DEFAULT 1,
  sys_cantidad_remito int(11) NOT NULL DEFAULT 1,
  sys_impresora_fiscal varchar(250) NOT NULL DEFAULT 'SIN IMPRESORA FISCAL',
  sys_impresora_fiscal_port varchar(10) NOT NULL DEFAULT '1',
  sys_valida_cuit_cliente tinyint(3) NOT NULL DEFAULT 0,
  sys_talles tinyint(3) NOT NULL DEFAULT 0,
  PRIMARY KEY (sys_id)
) ENGINE=InnoDB;

CREATE TABLE conf_local (
  host varchar(100) NOT NULL,
  sys_impresora_factura_a varchar(250),
  sys_impresora_factura_b varchar(250),
  sys_impresora_remito varchar(250),
  sys_impresora_fiscal varchar(250),
  sys_impresora_fiscal_port varchar(10),
  pto_venta varchar(10) NOT NULL DEFAULT '',
  PRIMARY KEY (host)
) ENGINE=InnoDB COMMENT='Configuracion de Impresoras por Host';

CREATE TABLE conf_seguridad (
  seg_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  seg_gen_ven tinyint(3) NOT NULL DEFAULT 0,
  seg_gen_enc tinyint(3) NOT NULL DEFAULT 0,
  seg_mas_ven tinyint(3) NOT NULL DEFAULT 0,
  seg_mas_enc tinyint(3) NOT NULL DEFAULT 0,
  seg_imp_enc tinyint(3) NOT NULL DEFAULT 0,
  seg_imp_ven tinyint(3) NOT NULL DEFAULT 0,
  PRIMARY KEY (seg_id)
) ENGINE=InnoDB;

-- The boolean settings are stored as the text "True"/"False" (Convert.ToBoolean reads them back).
CREATE TABLE conf_ventas (
  ven_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  ven_tipo varchar(50) NOT NULL DEFAULT 'PEDIDO (X)',
  ven_entrega varchar(50) NOT NULL DEFAULT 'Retira en Comercio',
  ven_imp_ped varchar(5) NOT NULL DEFAULT 'True',
  ven_imp_pre varchar(5) NOT NULL DEFAULT 'True',
  ven_imp_fac varchar(5) NOT NULL DEFAULT 'True',
  ven_conserva_listas varchar(5) NOT NULL DEFAULT 'False',
  ven_lista1 varchar(45) NOT NULL DEFAULT 'Lista 1',
  ven_lista2 varchar(45) NOT NULL DEFAULT 'Lista 2',
  ven_lista3 varchar(45) NOT NULL DEFAULT 'Lista 3',
  ven_act_pre varchar(5) NOT NULL DEFAULT 'False',
  PRIMARY KEY (ven_id)
) ENGINE=InnoDB;

CREATE TABLE config_tickets (
  ctic_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  ctic_imp_eti varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (ctic_id)
) ENGINE=InnoDB;

CREATE TABLE conf_facturas (
  factura varchar(50) NOT NULL,
  campo varchar(50) NOT NULL,
  margen_izq double NOT NULL DEFAULT 0,
  margen_sup double NOT NULL DEFAULT 0,
  tamanio_tipog double NOT NULL DEFAULT 12,
  negrita varchar(5) NOT NULL DEFAULT 'False',
  PRIMARY KEY (factura, campo)
) ENGINE=InnoDB COMMENT='Posicion de los campos en facturas preimpresas';

CREATE TABLE cant_copias_to_printer (
  valor int(11) NOT NULL,
  PRIMARY KEY (valor)
) ENGINE=InnoDB;

CREATE TABLE talonario (
  tal_id varchar(50) NOT NULL,
  tal_numero double NOT NULL DEFAULT 1,
  PRIMARY KEY (tal_id)
) ENGINE=InnoDB COMMENT='Numeracion por tipo de venta';

CREATE TABLE afip_ta (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  ta mediumtext,
  token text,
  sign text,
  fecha datetime,
  PRIMARY KEY (id)
) ENGINE=InnoDB COMMENT='Tickets de acceso AFIP';

-- ---------------------------------------------------------------- users and log

CREATE TABLE perfiles (
  id int(10) unsigned NOT NULL,
  descrip varchar(50) NOT NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE usuarios (
  usu_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  usu_nombre varchar(45) NOT NULL,
  usu_nomyap varchar(100) NOT NULL DEFAULT '',
  usu_clave varchar(45) NOT NULL DEFAULT '',
  usu_perfil varchar(5) NOT NULL DEFAULT '3',
  usu_dir varchar(200) NOT NULL DEFAULT '',
  usu_tel varchar(100) NOT NULL DEFAULT '',
  usu_activo varchar(2) NOT NULL DEFAULT 'SI',
  PRIMARY KEY (usu_id),
  UNIQUE KEY idx_usu_nombre (usu_nombre)
) ENGINE=InnoDB;

CREATE TABLE logs (
  log_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  log_tipo varchar(100) DEFAULT NULL,
  log_detalle text,
  log_query text,
  log_fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  log_usu varchar(45) DEFAULT NULL,
  log_host varchar(100) DEFAULT NULL,
  PRIMARY KEY (log_id),
  KEY idx_log_fecha (log_fecha)
) ENGINE=InnoDB COMMENT='Sucesos';

-- ---------------------------------------------------------------- catalogues

CREATE TABLE iva_tipo (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(50) NOT NULL,
  valor double NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE localidades (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(100) NOT NULL,
  provincia varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE rubros (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(150) NOT NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE marcas (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(150) NOT NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE talles (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(100) NOT NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE colores (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(100) NOT NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE vendedores (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  nomyape varchar(145) NOT NULL,
  comision double NOT NULL DEFAULT 0,
  activo varchar(2) NOT NULL DEFAULT 'SI',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE formas_pago (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(50) NOT NULL,
  orden int(11) NOT NULL DEFAULT 0,
  en_uso varchar(2) NOT NULL DEFAULT 'SI',
  predeterminada varchar(2) NOT NULL DEFAULT 'NO',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

CREATE TABLE formas_pago_det (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(100) NOT NULL,
  valor double NOT NULL DEFAULT 0 COMMENT 'Porcentaje: descuento (<0) o recargo',
  fpago_id int(10) unsigned NOT NULL,
  PRIMARY KEY (id),
  KEY idx_fpago (fpago_id)
) ENGINE=InnoDB;

CREATE TABLE gastos_det (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(150) NOT NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB COMMENT='Tipos de gasto';

-- ---------------------------------------------------------------- places, suppliers, customers
-- prefijo + id is the place code of view_destinatarios (for example NEG1, PRO3, CLI12).

CREATE TABLE negocios (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  descrip varchar(45) NOT NULL,
  talonario double NOT NULL DEFAULT 1,
  prefijo varchar(10) NOT NULL DEFAULT 'NEG',
  stock_cont int(10) unsigned NOT NULL DEFAULT 0 COMMENT 'Lleva control de Stock 1=SI',
  PRIMARY KEY (id)
) ENGINE=InnoDB COMMENT='Tabla de Negocios';

CREATE TABLE proveedores (
  prov_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  prov_razsoc varchar(150) NOT NULL,
  prov_contacto varchar(150) NOT NULL DEFAULT '',
  prov_mail varchar(150) NOT NULL DEFAULT '',
  prov_direccion varchar(200) NOT NULL DEFAULT '',
  prov_telefono varchar(100) NOT NULL DEFAULT '',
  prov_obs varchar(1000) NOT NULL DEFAULT '',
  prov_dias varchar(100) NOT NULL DEFAULT '',
  prov_habilitado varchar(2) NOT NULL DEFAULT 'SI',
  prov_usumodifi varchar(45) NOT NULL DEFAULT '',
  prov_dias_cant int(11) NOT NULL DEFAULT 0,
  prov_cativa varchar(50) NOT NULL DEFAULT '',
  prov_cuit varchar(20) NOT NULL DEFAULT '',
  prefijo varchar(10) NOT NULL DEFAULT 'PRO',
  stock_cont int(10) unsigned NOT NULL DEFAULT 0 COMMENT 'Lleva control de Stock 1=SI',
  PRIMARY KEY (prov_id),
  KEY idx_prov_razsoc (prov_razsoc)
) ENGINE=InnoDB;

CREATE TABLE clientes (
  clie_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  clie_nombres varchar(150) NOT NULL DEFAULT '',
  clie_direccion varchar(200) NOT NULL DEFAULT '',
  clie_telefono varchar(100) NOT NULL DEFAULT '',
  clie_telefono2 varchar(100) NOT NULL DEFAULT '',
  clie_celular varchar(100) NOT NULL DEFAULT '',
  clie_mail varchar(150) NOT NULL DEFAULT '',
  clie_obs varchar(1000) NOT NULL DEFAULT '',
  clie_habilitado varchar(2) NOT NULL DEFAULT 'SI',
  clie_hab_cta varchar(2) NOT NULL DEFAULT 'SI',
  clie_iva varchar(50) NOT NULL DEFAULT 'Consumidor Final',
  clie_lista_precio varchar(45) NOT NULL DEFAULT 'Lista 1',
  clie_cuit varchar(20) NOT NULL DEFAULT '',
  loc_id int(10) unsigned NOT NULL DEFAULT 1,
  clie_cp varchar(10) NOT NULL DEFAULT '',
  clie_vendedor int(10) unsigned NOT NULL DEFAULT 0,
  prefijo varchar(10) NOT NULL DEFAULT 'CLI',
  stock_cont int(10) unsigned NOT NULL DEFAULT 0 COMMENT 'Lleva control de Stock 1=SI',
  PRIMARY KEY (clie_id),
  KEY idx_clie_nombres (clie_nombres)
) ENGINE=InnoDB;

CREATE TABLE clientes_contacto_tel (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  clie_id int(10) unsigned NOT NULL,
  responsable varchar(45) NOT NULL DEFAULT '',
  detalle varchar(2000) NOT NULL DEFAULT '',
  fecha datetime,
  PRIMARY KEY (id),
  KEY idx_clie (clie_id)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------- products

CREATE TABLE productos (
  prod_id varchar(150) NOT NULL,
  prod_descrip varchar(500) NOT NULL DEFAULT '',
  prod_prelis double NOT NULL DEFAULT 0,
  prod_precos double NOT NULL DEFAULT 0,
  iva_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_pre1 double NOT NULL DEFAULT 0,
  prod_pre2 double NOT NULL DEFAULT 0,
  prod_pre3 double NOT NULL DEFAULT 0,
  prod_rent1 double NOT NULL DEFAULT 0,
  prod_rent2 double NOT NULL DEFAULT 0,
  prod_rent3 double NOT NULL DEFAULT 0,
  prod_stock_act double NOT NULL DEFAULT 0,
  prod_stock_cri double NOT NULL DEFAULT 0,
  prod_stock_ped double NOT NULL DEFAULT 0,
  rubro_id int(10) unsigned NOT NULL DEFAULT 1,
  marca_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_cod_alternativo varchar(150) NOT NULL DEFAULT '',
  prod_ubicacion varchar(150) NOT NULL DEFAULT '',
  prod_cod_bulto varchar(150) NOT NULL DEFAULT '',
  prod_cant_bulto double NOT NULL DEFAULT 0,
  prov_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_habilitado varchar(2) NOT NULL DEFAULT 'SI',
  prod_observaciones varchar(2000) NOT NULL DEFAULT '',
  prod_alerta varchar(2) NOT NULL DEFAULT 'NO',
  prod_precio_manual varchar(2) NOT NULL DEFAULT 'NO',
  usar_rentabilidad varchar(2) NOT NULL DEFAULT 'NO',
  fecha_alta datetime DEFAULT CURRENT_TIMESTAMP,
  talle_id int(10) unsigned NOT NULL DEFAULT 1,
  color_id int(10) unsigned NOT NULL DEFAULT 1,
  PRIMARY KEY (prod_id),
  KEY idx_prod_descrip (prod_descrip),
  KEY idx_prod_cod_alt (prod_cod_alternativo),
  KEY idx_prod_cod_bulto (prod_cod_bulto)
) ENGINE=InnoDB;

CREATE TABLE productos_dep (
  prod_id varchar(150) NOT NULL,
  dep_id varchar(45) NOT NULL COMMENT 'Codigo de lugar de view_destinatarios',
  prod_stock_act double DEFAULT NULL,
  PRIMARY KEY (prod_id, dep_id)
) ENGINE=InnoDB COMMENT='Stock de Productos por negocios';

CREATE TABLE productos_hist (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  prod_id varchar(150) NOT NULL,
  forma_act varchar(500) NOT NULL DEFAULT '',
  stock_ant double NOT NULL DEFAULT 0,
  stock_nue double NOT NULL DEFAULT 0,
  usuario varchar(45) NOT NULL DEFAULT '',
  host varchar(100) NOT NULL DEFAULT '',
  fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (id),
  KEY idx_prod (prod_id)
) ENGINE=InnoDB COMMENT='Historial de stock';

CREATE TABLE productos_temp (
  prod_id varchar(150) NOT NULL,
  prod_descrip varchar(500) NOT NULL DEFAULT '',
  prod_precio double NOT NULL DEFAULT 0
) ENGINE=InnoDB COMMENT='Productos a imprimir en etiquetas';

CREATE TABLE proveedores_listas (
  prov_id int(10) unsigned NOT NULL,
  prod_id varchar(150) NOT NULL,
  precio double NOT NULL DEFAULT 0,
  primario varchar(2) NOT NULL DEFAULT 'NO',
  fecha_actualizacion timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP ON UPDATE CURRENT_TIMESTAMP,
  PRIMARY KEY (prov_id, prod_id),
  KEY idx_prod (prod_id)
) ENGINE=InnoDB COMMENT='Precios de cada proveedor';

-- ---------------------------------------------------------------- sales

CREATE TABLE factura (
  fact_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fact_fecha datetime DEFAULT NULL,
  fact_total double NOT NULL DEFAULT 0,
  fact_subtotal double NOT NULL DEFAULT 0,
  fact_items double NOT NULL DEFAULT 0,
  fact_desc double NOT NULL DEFAULT 0,
  fact_costo double NOT NULL DEFAULT 0,
  fact_iva double NOT NULL DEFAULT 0,
  fact_recargo double NOT NULL DEFAULT 0,
  fact_ctacte double NOT NULL DEFAULT 0,
  fact_fpago varchar(50) DEFAULT NULL,
  fact_fpago_det varchar(100) NOT NULL DEFAULT '',
  fact_cuotas int(10) unsigned NOT NULL DEFAULT 0,
  fact_envio varchar(50) DEFAULT 'Mostrador',
  fact_estado varchar(50) DEFAULT NULL,
  fact_responsable varchar(100) DEFAULT NULL,
  fact_fechamodifi timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP ON UPDATE CURRENT_TIMESTAMP,
  fact_host varchar(100) DEFAULT NULL,
  fact_tipo varchar(100) DEFAULT NULL,
  fact_vendedor varchar(145) DEFAULT NULL,
  fact_numero double DEFAULT NULL,
  fact_obs varchar(5000) DEFAULT NULL,
  fact_fecha_facturacion datetime DEFAULT NULL,
  fiscal_total double DEFAULT NULL,
  fiscal_iva double DEFAULT NULL,
  fiscal_numero double DEFAULT NULL,
  nota_credito_nro varchar(45) DEFAULT NULL,
  nota_credito_fecha datetime DEFAULT NULL,
  comision_vendedor varchar(2) DEFAULT NULL,
  origen varchar(100) NOT NULL DEFAULT '',
  destino varchar(100) NOT NULL DEFAULT '',
  pto_venta varchar(10) NOT NULL DEFAULT '',
  codigo_afip varchar(50) NOT NULL DEFAULT '',
  iva21 double NOT NULL DEFAULT 0,
  iva10 double NOT NULL DEFAULT 0,
  iva0 double NOT NULL DEFAULT 0,
  iva27 double NOT NULL DEFAULT 0,
  PRIMARY KEY (fact_id),
  KEY idx_fac_fec (fact_fecha),
  KEY idx_vend (fact_vendedor)
) ENGINE=InnoDB COMMENT='Ventas';

CREATE TABLE factura_cliente (
  fact_id int(10) unsigned NOT NULL,
  clie_id int(10) unsigned NOT NULL DEFAULT 0,
  clie_nomyape varchar(150) NOT NULL DEFAULT '',
  clie_direccion varchar(200) NOT NULL DEFAULT '',
  clie_telefono varchar(100) NOT NULL DEFAULT '',
  clie_localidad varchar(100) NOT NULL DEFAULT '',
  clie_iva varchar(50) NOT NULL DEFAULT '',
  clie_cuit varchar(20) NOT NULL DEFAULT '',
  clie_tipo_doc varchar(10) NOT NULL DEFAULT '',
  clie_telefono2 varchar(145) DEFAULT NULL,
  PRIMARY KEY (fact_id),
  KEY idx_clie (clie_id)
) ENGINE=InnoDB COMMENT='Cliente de cada venta';

CREATE TABLE factura_detalle (
  det_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fact_id int(10) unsigned NOT NULL,
  prod_id varchar(150) NOT NULL,
  prod_desc varchar(500) NOT NULL DEFAULT '',
  prod_cant double NOT NULL DEFAULT 0,
  prod_preciou double NOT NULL DEFAULT 0,
  prod_preciou_sin_iva double NOT NULL DEFAULT 0,
  prod_iva_xcant double NOT NULL DEFAULT 0,
  prod_prov_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_precos double NOT NULL DEFAULT 0,
  PRIMARY KEY (det_id),
  KEY idx_fact (fact_id),
  KEY idx_prod (prod_id)
) ENGINE=InnoDB COMMENT='Items de cada venta';

CREATE TABLE factura_hist (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fact_id int(10) unsigned NOT NULL,
  hst_user varchar(45) NOT NULL DEFAULT '',
  hst_accion varchar(1000) NOT NULL DEFAULT '',
  hst_fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (id),
  KEY idx_fact (fact_id)
) ENGINE=InnoDB COMMENT='Historial de cada venta';

CREATE TABLE factura_notas_credito (
  nc_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fact_id int(10) unsigned NOT NULL DEFAULT 0,
  fact_fecha datetime DEFAULT NULL,
  fact_total double DEFAULT 0,
  fact_subtotal double DEFAULT 0,
  fact_items double DEFAULT 0,
  fact_desc double DEFAULT 0,
  fact_costo double DEFAULT 0,
  fact_iva double DEFAULT 0,
  fact_recargo double DEFAULT 0,
  fact_ctacte double DEFAULT 0,
  fact_fpago varchar(50) DEFAULT NULL,
  fact_fpago_det varchar(100) DEFAULT '',
  fact_cuotas int(10) unsigned DEFAULT 0,
  fact_envio varchar(50) DEFAULT 'Mostrador',
  fact_estado varchar(50) DEFAULT NULL,
  fact_responsable varchar(100) DEFAULT NULL,
  fact_fechamodifi timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP,
  fact_host varchar(100) DEFAULT NULL,
  fact_tipo varchar(100) DEFAULT NULL,
  fact_vendedor varchar(145) DEFAULT NULL,
  fact_numero double DEFAULT NULL,
  fact_obs varchar(5000) DEFAULT NULL,
  fact_fecha_facturacion datetime DEFAULT NULL,
  fiscal_total double DEFAULT NULL,
  fiscal_iva double DEFAULT NULL,
  fiscal_numero double DEFAULT NULL,
  nota_credito_nro varchar(45) DEFAULT NULL,
  nota_credito_fecha datetime DEFAULT NULL,
  comision_vendedor varchar(2) DEFAULT NULL,
  devol_stock varchar(2) NOT NULL DEFAULT 'NO',
  fecha_caduca date DEFAULT NULL,
  fact_editada varchar(2) NOT NULL DEFAULT 'NO',
  negocio varchar(100) NOT NULL DEFAULT '',
  medico varchar(100) DEFAULT NULL,
  postnet varchar(100) DEFAULT NULL,
  tarjeta varchar(150) DEFAULT NULL,
  combinado_efe double DEFAULT 0,
  combinado_tar double DEFAULT 0,
  lista_precio varchar(50) DEFAULT '',
  pto_venta varchar(10) NOT NULL DEFAULT '',
  codigo_afip varchar(50) NOT NULL DEFAULT '',
  iva21 double NOT NULL DEFAULT 0,
  iva10 double NOT NULL DEFAULT 0,
  iva0 double NOT NULL DEFAULT 0,
  iva27 double NOT NULL DEFAULT 0,
  PRIMARY KEY (nc_id),
  KEY idx_fact (fact_id),
  KEY idx_vend (fact_vendedor),
  KEY idx_fac_fec (fact_fecha)
) ENGINE=InnoDB COMMENT='Facturacion NOTAS DE CREDITOS';

CREATE TABLE factura_notas_credito_det (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fact_id int(10) unsigned NOT NULL,
  prod_id varchar(150) NOT NULL,
  prod_desc varchar(500) NOT NULL DEFAULT '',
  prod_cant double NOT NULL DEFAULT 0,
  prod_preciou double NOT NULL DEFAULT 0,
  prod_preciou_sin_iva double NOT NULL DEFAULT 0,
  prod_iva_xcant double NOT NULL DEFAULT 0,
  prod_prov_id int(10) unsigned NOT NULL DEFAULT 1,
  prod_precos double NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY idx_fact (fact_id)
) ENGINE=InnoDB COMMENT='Items de las notas de credito';

CREATE TABLE cuenta_corriente (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  operacion varchar(45) NOT NULL COMMENT 'DEUDA / PAGO / INICIALIZACION',
  monto double NOT NULL DEFAULT 0,
  cliente_id int(10) unsigned NOT NULL,
  fact_id int(10) unsigned NOT NULL DEFAULT 0,
  fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  caja varchar(2) NOT NULL DEFAULT 'NO',
  autoriza varchar(45) NOT NULL DEFAULT '',
  comision_vendedor varchar(2) NOT NULL DEFAULT 'NO',
  PRIMARY KEY (id),
  KEY idx_clie (cliente_id),
  KEY idx_fact (fact_id)
) ENGINE=InnoDB COMMENT='Cuenta corriente de clientes';

CREATE TABLE liquidaciones (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  fecha datetime NOT NULL,
  vendedor varchar(145) NOT NULL DEFAULT '',
  monto double NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB COMMENT='Liquidaciones de comisiones';

CREATE TABLE liquidaciones_det (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  liq_id int(10) unsigned NOT NULL,
  fact_id int(10) unsigned NOT NULL,
  factura_fiscal double DEFAULT NULL,
  fecha datetime DEFAULT NULL,
  cliente varchar(150) DEFAULT NULL,
  operacion varchar(100) DEFAULT NULL,
  monto double NOT NULL DEFAULT 0,
  montosiniva double NOT NULL DEFAULT 0,
  comision double NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY idx_liq (liq_id)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------- cash

CREATE TABLE caja (
  caja_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  caja_estado varchar(20) NOT NULL DEFAULT 'ABIERTA',
  caja_fecha_apertura datetime DEFAULT NULL,
  caja_monto_apertura double NOT NULL DEFAULT 0,
  caja_resp_apertura varchar(100) NOT NULL DEFAULT '',
  caja_apertura_host varchar(100) NOT NULL DEFAULT '',
  caja_fecha_cierre datetime DEFAULT NULL,
  caja_monto_cierre double NOT NULL DEFAULT 0,
  caja_resp_cierre varchar(100) NOT NULL DEFAULT '',
  caja_ingresos double NOT NULL DEFAULT 0,
  caja_retiros double NOT NULL DEFAULT 0,
  caja_gastos double NOT NULL DEFAULT 0,
  caja_pago_prov double NOT NULL DEFAULT 0,
  caja_cta_cte double NOT NULL DEFAULT 0,
  caja_cant_consig double NOT NULL DEFAULT 0,
  caja_cant_tarjcred double NOT NULL DEFAULT 0,
  caja_cant_ventas double NOT NULL DEFAULT 0,
  caja_tarjeta double NOT NULL DEFAULT 0,
  caja_efectivo double NOT NULL DEFAULT 0,
  caja_cuenta_corriente double NOT NULL DEFAULT 0,
  caja_total_real double NOT NULL DEFAULT 0,
  caja_diferencia double NOT NULL DEFAULT 0,
  PRIMARY KEY (caja_id)
) ENGINE=InnoDB COMMENT='Aperturas y cierres de caja';

CREATE TABLE caja_ingresos (
  ing_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  ing_descrip varchar(500) NOT NULL DEFAULT '',
  ing_monto double NOT NULL DEFAULT 0,
  caja varchar(2) NOT NULL DEFAULT 'NO',
  usuario varchar(45) NOT NULL DEFAULT '',
  ing_fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (ing_id)
) ENGINE=InnoDB;

CREATE TABLE caja_retiros (
  ret_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  ret_descrip varchar(500) NOT NULL DEFAULT '',
  ret_monto double NOT NULL DEFAULT 0,
  caja varchar(2) NOT NULL DEFAULT 'NO',
  usuario varchar(45) NOT NULL DEFAULT '',
  ret_fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (ret_id)
) ENGINE=InnoDB;

CREATE TABLE gastos (
  gasto_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  gasto_descrip varchar(500) NOT NULL DEFAULT '',
  gasto_monto double NOT NULL DEFAULT 0,
  caja varchar(2) NOT NULL DEFAULT 'NO',
  usuario varchar(45) NOT NULL DEFAULT '',
  gasto_det_id int(10) unsigned NOT NULL DEFAULT 0,
  gasto_fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  gasto_modifi varchar(45) NOT NULL DEFAULT '' COMMENT 'Usuario que modifico',
  PRIMARY KEY (gasto_id)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------- purchases and orders

CREATE TABLE compras (
  compra_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  prov_id int(10) unsigned NOT NULL,
  compra_fecha datetime DEFAULT NULL,
  compra_fact varchar(45) NOT NULL DEFAULT '',
  compra_monto double NOT NULL DEFAULT 0,
  compra_monto_fact double NOT NULL DEFAULT 0,
  compra_obs varchar(1000) NOT NULL DEFAULT '',
  compra_iva double NOT NULL DEFAULT 0,
  compra_iibb double NOT NULL DEFAULT 0,
  iva21 double NOT NULL DEFAULT 0,
  iva27 double NOT NULL DEFAULT 0,
  iva10 double NOT NULL DEFAULT 0,
  neto21 double NOT NULL DEFAULT 0,
  neto27 double NOT NULL DEFAULT 0,
  neto10 double NOT NULL DEFAULT 0,
  periibb double NOT NULL DEFAULT 0,
  periva double NOT NULL DEFAULT 0,
  nogravado double NOT NULL DEFAULT 0,
  fact_tipo varchar(50) NOT NULL DEFAULT '',
  PRIMARY KEY (compra_id),
  KEY idx_prov (prov_id)
) ENGINE=InnoDB COMMENT='Compras a proveedores';

CREATE TABLE compras_det (
  det_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  compra_id int(10) unsigned NOT NULL,
  prod_id varchar(150) NOT NULL,
  prod_descrip varchar(500) NOT NULL DEFAULT '',
  prod_precio double NOT NULL DEFAULT 0,
  prod_variacion double NOT NULL DEFAULT 0,
  prod_cant double NOT NULL DEFAULT 0,
  prod_total double NOT NULL DEFAULT 0,
  prod_bulto double NOT NULL DEFAULT 0,
  PRIMARY KEY (det_id),
  KEY idx_compra (compra_id),
  KEY idx_prod (prod_id)
) ENGINE=InnoDB;

CREATE TABLE cuenta_corriente_prov (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  operacion varchar(45) NOT NULL COMMENT 'DEUDA / PAGO',
  monto double NOT NULL DEFAULT 0,
  prov_id int(10) unsigned NOT NULL,
  compra_id int(10) unsigned NOT NULL DEFAULT 0,
  fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  caja varchar(2) NOT NULL DEFAULT 'NO',
  autoriza varchar(45) NOT NULL DEFAULT '',
  forma varchar(45) NOT NULL DEFAULT '',
  PRIMARY KEY (id),
  KEY idx_prov (prov_id),
  KEY idx_compra (compra_id)
) ENGINE=InnoDB COMMENT='Cuenta corriente de proveedores';

CREATE TABLE pedidos (
  ped_id int(10) unsigned NOT NULL AUTO_INCREMENT,
  prov_id int(10) unsigned NOT NULL,
  ped_fecha datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  ped_cant_items double NOT NULL DEFAULT 0,
  ped_monto double NOT NULL DEFAULT 0,
  ped_estado varchar(45) NOT NULL DEFAULT 'INICIAL' COMMENT 'INICIAL / ENTREGADO',
  ped_fecha_entrega datetime DEFAULT NULL,
  compra_id int(10) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (ped_id),
  KEY idx_prov (prov_id)
) ENGINE=InnoDB COMMENT='Pedidos a proveedores';

CREATE TABLE pedidos_det (
  id int(10) unsigned NOT NULL AUTO_INCREMENT,
  ped_id int(10) unsigned NOT NULL,
  prod_id varchar(150) NOT NULL,
  prod_descrip varchar(500) NOT NULL DEFAULT '',
  prod_costo double NOT NULL DEFAULT 0,
  prod_stock_act double NOT NULL DEFAULT 0,
  prod_stock_ped double NOT NULL DEFAULT 0,
  cant_compra_ant double NOT NULL DEFAULT 0,
  prov_primario varchar(2) NOT NULL DEFAULT 'NO',
  prod_total_costo double NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY idx_ped (ped_id)
) ENGINE=InnoDB;

-- ---------------------------------------------------------------- stored functions

DELIMITER ;;

CREATE FUNCTION f_pagos_cliente(unCliente INT, unaFactura INT) RETURNS DOUBLE
READS SQL DATA
BEGIN
  RETURN (SELECT IFNULL(SUM(monto), 0) FROM cuenta_corriente
          WHERE cliente_id = unCliente AND fact_id = unaFactura AND operacion = 'PAGO');
END;;

CREATE FUNCTION f_cliente_deuda(unCliente INT) RETURNS DOUBLE
READS SQL DATA
BEGIN
  RETURN (SELECT IFNULL(SUM(CASE operacion WHEN 'DEUDA' THEN monto WHEN 'PAGO' THEN -monto ELSE 0 END), 0)
          FROM cuenta_corriente WHERE cliente_id = unCliente);
END;;

CREATE FUNCTION f_pagos_proveedor(unProveedor INT, unaCompra INT) RETURNS DOUBLE
READS SQL DATA
BEGIN
  RETURN (SELECT IFNULL(SUM(monto), 0) FROM cuenta_corriente_prov
          WHERE prov_id = unProveedor AND compra_id = unaCompra AND operacion = 'PAGO');
END;;

CREATE FUNCTION f_cantidad_vendida(unProducto VARCHAR(150), unosDias INT) RETURNS DOUBLE
READS SQL DATA
BEGIN
  RETURN (SELECT IFNULL(SUM(fd.prod_cant), 0)
          FROM factura_detalle fd INNER JOIN factura f ON f.fact_id = fd.fact_id
          WHERE fd.prod_id = unProducto
            AND f.fact_fecha >= DATE_SUB(NOW(), INTERVAL unosDias DAY)
            AND IFNULL(f.fact_estado, '') <> 'Eliminado'
            AND IFNULL(f.fact_tipo, '') <> 'PRESUPUESTO');
END;;

DELIMITER ;

-- ---------------------------------------------------------------- views no step creates

CREATE VIEW view_proveedores_listas AS
SELECT pl.prov_id, pr.prov_razsoc, pl.prod_id, p.prod_descrip, pl.precio, pl.primario, pl.fecha_actualizacion
FROM proveedores_listas pl
  INNER JOIN proveedores pr ON pr.prov_id = pl.prov_id
  INNER JOIN productos p ON p.prod_id = pl.prod_id;

CREATE VIEW view_generar_pedidos AS
SELECT p.prod_id, p.prod_descrip, p.prod_precos, p.prod_stock_act, p.prod_stock_cri, p.prod_stock_ped,
       (p.prod_stock_ped - p.prod_stock_act) AS stock_a_pedir,
       pl.prov_id, pr.prov_razsoc, pl.precio, pl.primario
FROM productos p
  INNER JOIN proveedores_listas pl ON pl.prod_id = p.prod_id
  INNER JOIN proveedores pr ON pr.prov_id = pl.prov_id
WHERE p.prod_habilitado = 'SI';

CREATE VIEW view_pedidos AS
SELECT p.ped_id, p.prov_id, pr.prov_razsoc, p.ped_fecha, p.ped_cant_items, p.ped_monto, p.ped_estado,
       p.ped_fecha_entrega, p.compra_id, d.prod_id, d.prod_descrip, d.prod_costo, d.prod_stock_act,
       d.prod_stock_ped, d.cant_compra_ant, d.prov_primario, d.prod_total_costo
FROM pedidos p
  INNER JOIN pedidos_det d ON d.ped_id = p.ped_id
  INNER JOIN proveedores pr ON pr.prov_id = p.prov_id;

CREATE VIEW view_compras AS
SELECT c.compra_id, c.prov_id, pr.prov_razsoc AS proveedor, c.compra_fecha, c.compra_fact, c.compra_monto,
       c.compra_monto_fact, c.compra_obs, c.fact_tipo, d.prod_id, d.prod_descrip, d.prod_precio,
       d.prod_variacion, d.prod_cant, d.prod_total, d.prod_bulto
FROM compras c
  INNER JOIN compras_det d ON d.compra_id = c.compra_id
  INNER JOIN proveedores pr ON pr.prov_id = c.prov_id;

-- One row per product and place (one with no place for a product not yet in any); dependencia is the name of the place whose code is dep_id.
CREATE VIEW view_productos_dep AS
SELECT p.prod_id, p.prod_descrip, p.prod_cod_alternativo, p.prod_precos, p.prod_pre1, p.prod_pre2,
       p.prod_pre3, p.prod_habilitado, p.prov_id, pr.prov_razsoc, d.dep_id,
       COALESCE(n.descrip, dp.prov_razsoc, dc.clie_nombres, d.dep_id) AS dependencia,
       d.prod_stock_act
FROM productos p
  LEFT JOIN productos_dep d ON d.prod_id = p.prod_id
  LEFT JOIN proveedores pr ON pr.prov_id = p.prov_id
  LEFT JOIN negocios n ON CONCAT(n.prefijo, n.id) = d.dep_id
  LEFT JOIN proveedores dp ON CONCAT(dp.prefijo, dp.prov_id) = d.dep_id
  LEFT JOIN clientes dc ON CONCAT(dc.prefijo, dc.clie_id) = d.dep_id;

-- Sales on account with what is still owed on each.
CREATE VIEW view_sabana_deuda AS
SELECT f.fact_id, f.fact_fecha, f.fact_tipo, f.fact_vendedor, fc.clie_id, fc.clie_nomyape,
       fc.clie_direccion, fc.clie_telefono, fc.clie_localidad, f.fact_total,
       f_pagos_cliente(fc.clie_id, f.fact_id) AS pagos,
       (f.fact_total - f_pagos_cliente(fc.clie_id, f.fact_id)) AS deuda
FROM factura f
  INNER JOIN factura_cliente fc ON fc.fact_id = f.fact_id
WHERE IFNULL(f.fact_estado, '') <> 'Eliminado'
  AND f.fact_id IN (SELECT cc.fact_id FROM cuenta_corriente cc WHERE cc.operacion = 'DEUDA');

-- ---------------------------------------------------------------- first data

INSERT INTO version (version) VALUES ('2.0.2');

INSERT INTO conf_com (com_id, com_nombre) VALUES (1, 'MI COMERCIO');
INSERT INTO conf_codebar (cod_id) VALUES (1);
INSERT INTO conf_sistema (sys_id) VALUES (1);
INSERT INTO conf_seguridad (seg_id) VALUES (1);
INSERT INTO conf_ventas (ven_id) VALUES (1);
INSERT INTO config_tickets (ctic_id, ctic_imp_eti) VALUES (1, 'Impresora por defecto');

INSERT INTO cant_copias_to_printer (valor) VALUES (1), (2), (3), (4), (5);

INSERT INTO talonario (tal_id, tal_numero) VALUES
  ('PEDIDO (X)', 1), ('RECEPCION (R)', 1), ('ENTREGA (E)', 1),
  ('PRESUPUESTO', 1), ('FACTURA A', 1), ('FACTURA B', 1);

-- Profile 1 is the administrator (Permisos.vb enables every menu for it, and the code asks a
-- profile-1 password for authorisations); 0 only adds the fiscal filter.
INSERT INTO perfiles (id, descrip) VALUES
  (0, 'TODOS LOS PERMISOS'), (1, 'ADMINISTRADOR'), (2, 'ENCARGADO'), (3, 'EMPLEADO');

INSERT INTO usuarios (usu_id, usu_nombre, usu_nomyap, usu_clave, usu_perfil, usu_activo)
  VALUES (1, 'admin', 'Administrador', 'admin', '1', 'SI');

-- Sales use these names literally (EFECTIVO by default, CUENTA CORRIENTE, PAGO COMBINADO,
-- TARJETA DE CREDITO); the tarjetas upgrade step turns id 4 on.
INSERT INTO formas_pago (id, descrip, orden, en_uso, predeterminada) VALUES
  (1, 'EFECTIVO', 1, 'SI', 'SI'),
  (2, 'CUENTA CORRIENTE', 2, 'SI', 'NO'),
  (3, 'PAGO COMBINADO', 3, 'SI', 'NO'),
  (4, 'TARJETA DE CREDITO', 4, 'NO', 'NO');

INSERT INTO iva_tipo (id, descrip, valor) VALUES
  (1, 'IVA 21%', 21), (2, 'IVA 10.5%', 10.5), (3, 'IVA 27%', 27), (4, 'EXENTO', 0);

INSERT INTO negocios (id, descrip) VALUES (1, 'Sin Especificar');
INSERT INTO proveedores (prov_id, prov_razsoc) VALUES (1, 'Sin Especificar');
INSERT INTO localidades (id, descrip) VALUES (1, 'Sin Especificar');
INSERT INTO rubros (id, descrip) VALUES (1, 'Sin Especificar');
INSERT INTO marcas (id, descrip) VALUES (1, 'Sin Especificar');
INSERT INTO talles (id, descrip) VALUES (1, 'Sin Especificar');
INSERT INTO colores (id, descrip) VALUES (1, 'Sin Especificar');
INSERT INTO vendedores (id, nomyape) VALUES (1, 'Sin Especificar');
INSERT INTO gastos_det (id, descrip) VALUES (1, 'Varios');
