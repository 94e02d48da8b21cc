-- Stands in for the web shop database of the conf_com host settings (com_host, com_host_db): the
-- outside MySQL server of the online store whose products class_ConexionRemota.
-- Enviar_Productos_OS_COMMERCE writes and Recupero_Descripcion_REMOTA reads. Only the tables and
-- columns the code uses. LanteVia.sh --setup loads it once into the database tienda_web on this
-- machine.

-- products_id is the product's alternative code in LanteVia; products_model its own code.
CREATE TABLE products (
  products_id varchar(150) NOT NULL,
  products_quantity double NOT NULL DEFAULT 0,
  products_model varchar(150) NOT NULL DEFAULT '',
  products_price double NOT NULL DEFAULT 0,
  products_date_added datetime DEFAULT NULL,
  products_weight double NOT NULL DEFAULT 0,
  products_status tinyint(1) NOT NULL DEFAULT 0,
  products_tax_class_id int(11) NOT NULL DEFAULT 0,
  PRIMARY KEY (products_id)
) ENGINE=InnoDB;

CREATE TABLE products_description (
  products_id varchar(150) NOT NULL,
  language_id int(11) NOT NULL DEFAULT 1,
  products_name varchar(64) NOT NULL DEFAULT '',
  PRIMARY KEY (products_id, language_id)
) ENGINE=InnoDB;

CREATE TABLE products_to_categories (
  products_id varchar(150) NOT NULL,
  categories_id int(11) NOT NULL,
  PRIMARY KEY (products_id, categories_id)
) ENGINE=InnoDB;
