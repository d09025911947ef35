-- Stand-in for the shop's PrestaShop 1.6 MySQL database, for test runs of 001 (ObnoVo) on this machine.
-- Only the ps_ tables the program reads and writes (and the module tables pf_show_features,
-- nkm_customer_file, marketplace_orders), with the columns it uses and PrestaShop's keys where the
-- program relies on them (ON DUPLICATE KEY UPDATE, INSERT IGNORE, auto-increment ids).
-- Columns the program adds itself (addCol/modCol in Connect_Prestashop17.AdaptarTablasPrestashop:
-- codigoew, familiaew, pvpr, idclienteerp, fechasincronizacion_ew, CodigoCombinacionMontaje, fecha,
-- fechaimagen, extension_imagen, ...) are left out; PrestaShop's own columns that it only makes sure
-- of (position, visibility, available_for_order, company, ...) are here.
-- id_attribute is bigint: the program computes attribute ids from size/colour names
-- (CalcularIdAtributo) that do not fit in int.
-- Loaded by stubs/prestashop/hosts.sh start into database `prestashop`, user shop/shop, prefix ps_.

SET NAMES utf8mb4;

-- ---------------------------------------------------------------- shop, languages, configuration
CREATE TABLE ps_lang (
  id_lang int(10) unsigned NOT NULL AUTO_INCREMENT,
  name varchar(32) NOT NULL,
  active tinyint(3) unsigned NOT NULL DEFAULT 0,
  iso_code char(2) NOT NULL,
  language_code char(5) NOT NULL,
  PRIMARY KEY (id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_configuration (
  id_configuration int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_shop_group int(11) unsigned DEFAULT NULL,
  id_shop int(11) unsigned DEFAULT NULL,
  name varchar(254) NOT NULL,
  value text,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_configuration),
  KEY name (name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- categories
CREATE TABLE ps_category (
  id_category int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_parent int(10) unsigned NOT NULL,
  id_shop_default int(10) unsigned NOT NULL DEFAULT 1,
  level_depth tinyint(3) unsigned NOT NULL DEFAULT 0,
  nleft int(10) unsigned NOT NULL DEFAULT 0,
  nright int(10) unsigned NOT NULL DEFAULT 0,
  active tinyint(1) unsigned NOT NULL DEFAULT 0,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  position int(10) unsigned NOT NULL DEFAULT 0,
  is_root_category tinyint(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (id_category),
  KEY category_parent (id_parent),
  KEY nleftrightactive (nleft, nright, active)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_category_lang (
  id_category int(10) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_lang int(10) unsigned NOT NULL,
  name varchar(128) NOT NULL,
  description text,
  link_rewrite varchar(128) NOT NULL,
  meta_title varchar(128) DEFAULT NULL,
  meta_keywords varchar(255) DEFAULT NULL,
  meta_description varchar(255) DEFAULT NULL,
  PRIMARY KEY (id_category, id_shop, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_category_group (
  id_category int(10) unsigned NOT NULL,
  id_group int(10) unsigned NOT NULL,
  PRIMARY KEY (id_category, id_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_category_product (
  id_category int(10) unsigned NOT NULL,
  id_product int(10) unsigned NOT NULL,
  position int(10) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_category, id_product),
  KEY id_product (id_product)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_category_shop (
  id_category int(11) NOT NULL,
  id_shop int(11) NOT NULL,
  position int(10) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_category, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- manufacturers
CREATE TABLE ps_manufacturer (
  id_manufacturer int(10) unsigned NOT NULL AUTO_INCREMENT,
  name varchar(64) NOT NULL,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  active tinyint(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (id_manufacturer)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_manufacturer_lang (
  id_manufacturer int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  description text,
  short_description text,
  meta_title varchar(128) DEFAULT NULL,
  meta_keywords varchar(255) DEFAULT NULL,
  meta_description varchar(255) DEFAULT NULL,
  PRIMARY KEY (id_manufacturer, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_manufacturer_shop (
  id_manufacturer int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  PRIMARY KEY (id_manufacturer, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- taxes
CREATE TABLE ps_tax (
  id_tax int(10) unsigned NOT NULL AUTO_INCREMENT,
  rate decimal(10,3) NOT NULL,
  active tinyint(1) unsigned NOT NULL DEFAULT 1,
  deleted tinyint(1) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_tax)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_tax_lang (
  id_tax int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(32) NOT NULL,
  PRIMARY KEY (id_tax, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_tax_rules_group (
  id_tax_rules_group int(11) NOT NULL AUTO_INCREMENT,
  name varchar(50) NOT NULL,
  active int(11) NOT NULL DEFAULT 1,
  deleted tinyint(1) unsigned NOT NULL DEFAULT 0,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_tax_rules_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_tax_rules_group_shop (
  id_tax_rules_group int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  PRIMARY KEY (id_tax_rules_group, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_tax_rule (
  id_tax_rule int(11) NOT NULL AUTO_INCREMENT,
  id_tax_rules_group int(11) NOT NULL,
  id_country int(11) NOT NULL,
  id_state int(11) NOT NULL,
  zipcode_from varchar(12) NOT NULL,
  zipcode_to varchar(12) NOT NULL DEFAULT '',
  id_tax int(11) NOT NULL,
  behavior int(11) NOT NULL DEFAULT 0,
  description varchar(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id_tax_rule),
  KEY id_tax_rules_group (id_tax_rules_group),
  KEY id_tax (id_tax)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- PrestaShop 1.3 only; the program still cleans it up.
CREATE TABLE ps_tax_zone (
  id_tax int(10) unsigned NOT NULL,
  id_zone int(10) unsigned NOT NULL,
  PRIMARY KEY (id_tax, id_zone)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- products
CREATE TABLE ps_product (
  id_product int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_manufacturer int(10) unsigned DEFAULT NULL,
  id_category_default int(10) unsigned DEFAULT NULL,
  id_shop_default int(10) unsigned NOT NULL DEFAULT 1,
  id_tax_rules_group int(11) unsigned NOT NULL DEFAULT 0,
  on_sale tinyint(1) unsigned NOT NULL DEFAULT 0,
  online_only tinyint(1) unsigned NOT NULL DEFAULT 0,
  ean13 varchar(13) DEFAULT NULL,
  upc varchar(12) DEFAULT NULL,
  ecotax decimal(17,6) NOT NULL DEFAULT 0,
  quantity int(10) NOT NULL DEFAULT 0,
  minimal_quantity int(10) unsigned NOT NULL DEFAULT 1,
  price decimal(20,6) NOT NULL DEFAULT 0,
  wholesale_price decimal(20,6) NOT NULL DEFAULT 0,
  unity varchar(255) DEFAULT NULL,
  unit_price_ratio decimal(20,6) NOT NULL DEFAULT 0,
  additional_shipping_cost decimal(20,2) NOT NULL DEFAULT 0,
  reference varchar(32) DEFAULT NULL,
  supplier_reference varchar(32) DEFAULT NULL,
  location varchar(64) DEFAULT NULL,
  width decimal(20,6) NOT NULL DEFAULT 0,
  height decimal(20,6) NOT NULL DEFAULT 0,
  depth decimal(20,6) NOT NULL DEFAULT 0,
  weight decimal(20,6) NOT NULL DEFAULT 0,
  out_of_stock int(10) unsigned NOT NULL DEFAULT 2,
  customizable tinyint(2) NOT NULL DEFAULT 0,
  uploadable_files tinyint(4) NOT NULL DEFAULT 0,
  text_fields tinyint(4) NOT NULL DEFAULT 0,
  active tinyint(1) unsigned NOT NULL DEFAULT 0,
  available_for_order tinyint(1) NOT NULL DEFAULT 1,
  available_date date NOT NULL DEFAULT '0000-00-00',
  `condition` enum('new','used','refurbished') NOT NULL DEFAULT 'new',
  show_price tinyint(1) NOT NULL DEFAULT 1,
  indexed tinyint(1) NOT NULL DEFAULT 0,
  visibility enum('both','catalog','search','none') NOT NULL DEFAULT 'both',
  cache_is_pack tinyint(1) NOT NULL DEFAULT 0,
  cache_has_attachments tinyint(1) NOT NULL DEFAULT 0,
  cache_default_attribute int(10) unsigned DEFAULT NULL,
  advanced_stock_management tinyint(1) NOT NULL DEFAULT 0,
  pack_stock_type int(11) unsigned NOT NULL DEFAULT 3,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_product),
  KEY reference_idx (reference),
  KEY id_category_default (id_category_default)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_shop (
  id_product int(10) unsigned NOT NULL,
  id_shop int(10) unsigned NOT NULL,
  id_category_default int(10) unsigned DEFAULT NULL,
  id_tax_rules_group int(11) unsigned NOT NULL,
  on_sale tinyint(1) unsigned NOT NULL DEFAULT 0,
  online_only tinyint(1) unsigned NOT NULL DEFAULT 0,
  ecotax decimal(17,6) NOT NULL DEFAULT 0,
  minimal_quantity int(10) unsigned NOT NULL DEFAULT 1,
  price decimal(20,6) NOT NULL DEFAULT 0,
  wholesale_price decimal(20,6) NOT NULL DEFAULT 0,
  unity varchar(255) DEFAULT NULL,
  unit_price_ratio decimal(20,6) NOT NULL DEFAULT 0,
  additional_shipping_cost decimal(20,2) NOT NULL DEFAULT 0,
  customizable tinyint(2) NOT NULL DEFAULT 0,
  uploadable_files tinyint(4) NOT NULL DEFAULT 0,
  text_fields tinyint(4) NOT NULL DEFAULT 0,
  active tinyint(1) unsigned NOT NULL DEFAULT 0,
  available_for_order tinyint(1) NOT NULL DEFAULT 1,
  available_date date NOT NULL DEFAULT '0000-00-00',
  `condition` enum('new','used','refurbished') NOT NULL DEFAULT 'new',
  show_price tinyint(1) NOT NULL DEFAULT 1,
  indexed tinyint(1) NOT NULL DEFAULT 0,
  visibility enum('both','catalog','search','none') NOT NULL DEFAULT 'both',
  cache_default_attribute int(10) unsigned DEFAULT NULL,
  advanced_stock_management tinyint(1) NOT NULL DEFAULT 0,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_product, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_lang (
  id_product int(10) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_lang int(10) unsigned NOT NULL,
  description text,
  description_short text,
  link_rewrite varchar(128) NOT NULL,
  meta_description varchar(255) DEFAULT NULL,
  meta_keywords varchar(255) DEFAULT NULL,
  meta_title varchar(128) DEFAULT NULL,
  name varchar(128) NOT NULL,
  available_now varchar(255) DEFAULT NULL,
  available_later varchar(255) DEFAULT NULL,
  PRIMARY KEY (id_product, id_shop, id_lang),
  KEY id_lang (id_lang),
  KEY name (name)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_pack (
  id_product_pack int(10) unsigned NOT NULL,
  id_product_item int(10) unsigned NOT NULL,
  id_product_attribute_item int(10) unsigned NOT NULL DEFAULT 0,
  quantity int(10) unsigned NOT NULL DEFAULT 1,
  PRIMARY KEY (id_product_pack, id_product_item, id_product_attribute_item)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_specific_price (
  id_specific_price int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_specific_price_rule int(11) unsigned NOT NULL DEFAULT 0,
  id_cart int(11) unsigned NOT NULL DEFAULT 0,
  id_product int(10) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_shop_group int(11) unsigned NOT NULL DEFAULT 0,
  id_currency int(10) unsigned NOT NULL DEFAULT 0,
  id_country int(10) unsigned NOT NULL DEFAULT 0,
  id_group int(10) unsigned NOT NULL DEFAULT 0,
  id_customer int(10) unsigned NOT NULL DEFAULT 0,
  id_product_attribute int(10) unsigned NOT NULL DEFAULT 0,
  price decimal(20,6) NOT NULL DEFAULT -1,
  from_quantity mediumint(8) unsigned NOT NULL DEFAULT 1,
  reduction decimal(20,6) NOT NULL DEFAULT 0,
  reduction_tax tinyint(1) NOT NULL DEFAULT 1,
  reduction_type enum('amount','percentage') NOT NULL DEFAULT 'amount',
  `from` datetime NOT NULL,
  `to` datetime NOT NULL,
  PRIMARY KEY (id_specific_price),
  UNIQUE KEY id_product_2 (id_product, id_shop, id_shop_group, id_currency, id_country, id_group, id_customer,
                           id_product_attribute, from_quantity, id_specific_price_rule, id_cart, `from`, `to`),
  KEY id_product (id_product)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_stock_available (
  id_stock_available int(11) unsigned NOT NULL AUTO_INCREMENT,
  id_product int(11) unsigned NOT NULL,
  id_product_attribute int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  id_shop_group int(11) unsigned NOT NULL,
  quantity int(10) NOT NULL DEFAULT 0,
  depends_on_stock tinyint(1) unsigned NOT NULL DEFAULT 0,
  out_of_stock tinyint(1) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_stock_available),
  UNIQUE KEY product_sqlstock (id_product, id_product_attribute, id_shop, id_shop_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- combinations (attributes)
CREATE TABLE ps_attribute_group (
  id_attribute_group int(10) unsigned NOT NULL AUTO_INCREMENT,
  is_color_group tinyint(1) NOT NULL DEFAULT 0,
  group_type enum('select','radio','color') NOT NULL DEFAULT 'select',
  position int(10) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_attribute_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attribute_group_lang (
  id_attribute_group int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(128) NOT NULL,
  public_name varchar(64) NOT NULL,
  PRIMARY KEY (id_attribute_group, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attribute_group_shop (
  id_attribute_group int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  PRIMARY KEY (id_attribute_group, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attribute (
  id_attribute bigint(20) unsigned NOT NULL AUTO_INCREMENT,
  id_attribute_group int(10) unsigned NOT NULL,
  color varchar(32) DEFAULT NULL,
  position int(10) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_attribute),
  KEY attribute_group (id_attribute_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attribute_lang (
  id_attribute bigint(20) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(128) NOT NULL,
  PRIMARY KEY (id_attribute, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attribute_shop (
  id_attribute bigint(20) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  PRIMARY KEY (id_attribute, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- the layered navigation module's table; the program only makes sure of its id_attribute column
CREATE TABLE ps_layered_product_attribute (
  id_attribute bigint(20) unsigned NOT NULL,
  id_product int(10) unsigned NOT NULL,
  id_attribute_group int(10) unsigned NOT NULL DEFAULT 0,
  id_shop int(10) unsigned NOT NULL DEFAULT 1,
  PRIMARY KEY (id_attribute, id_product, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attribute_impact (
  id_attribute_impact int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_product int(11) unsigned NOT NULL,
  id_attribute bigint(20) unsigned NOT NULL,
  weight decimal(20,6) NOT NULL DEFAULT 0,
  price decimal(17,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (id_attribute_impact),
  UNIQUE KEY id_product (id_product, id_attribute)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_attribute (
  id_product_attribute int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_product int(10) unsigned NOT NULL,
  reference varchar(32) DEFAULT NULL,
  supplier_reference varchar(32) DEFAULT NULL,
  location varchar(64) DEFAULT NULL,
  ean13 varchar(13) DEFAULT NULL,
  upc varchar(12) DEFAULT NULL,
  wholesale_price decimal(20,6) NOT NULL DEFAULT 0,
  price decimal(20,6) NOT NULL DEFAULT 0,
  ecotax decimal(17,6) NOT NULL DEFAULT 0,
  quantity int(10) NOT NULL DEFAULT 0,
  weight decimal(20,6) NOT NULL DEFAULT 0,
  unit_price_impact decimal(20,6) NOT NULL DEFAULT 0,
  default_on tinyint(1) unsigned DEFAULT NULL,
  minimal_quantity int(10) unsigned NOT NULL DEFAULT 1,
  available_date date NOT NULL DEFAULT '0000-00-00',
  PRIMARY KEY (id_product_attribute),
  KEY product_attribute_product (id_product),
  KEY reference (reference)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_attribute_combination (
  id_attribute bigint(20) unsigned NOT NULL,
  id_product_attribute int(10) unsigned NOT NULL,
  PRIMARY KEY (id_attribute, id_product_attribute),
  KEY id_product_attribute (id_product_attribute)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_attribute_shop (
  id_product int(10) unsigned NOT NULL,
  id_product_attribute int(10) unsigned NOT NULL,
  id_shop int(10) unsigned NOT NULL,
  wholesale_price decimal(20,6) NOT NULL DEFAULT 0,
  price decimal(20,6) NOT NULL DEFAULT 0,
  ecotax decimal(17,6) NOT NULL DEFAULT 0,
  weight decimal(20,6) NOT NULL DEFAULT 0,
  unit_price_impact decimal(20,6) NOT NULL DEFAULT 0,
  default_on tinyint(1) unsigned DEFAULT NULL,
  minimal_quantity int(10) unsigned NOT NULL DEFAULT 1,
  available_date date NOT NULL DEFAULT '0000-00-00',
  PRIMARY KEY (id_product_attribute, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_attribute_image (
  id_product_attribute int(10) unsigned NOT NULL,
  id_image int(10) unsigned NOT NULL,
  PRIMARY KEY (id_product_attribute, id_image)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- images
CREATE TABLE ps_image (
  id_image int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_product int(10) unsigned NOT NULL,
  position smallint(2) unsigned NOT NULL DEFAULT 0,
  cover tinyint(1) unsigned DEFAULT NULL,
  PRIMARY KEY (id_image),
  KEY image_product (id_product)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_image_lang (
  id_image int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  legend varchar(128) DEFAULT NULL,
  PRIMARY KEY (id_image, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_image_shop (
  id_product int(10) unsigned NOT NULL,
  id_image int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  cover tinyint(1) unsigned DEFAULT NULL,
  PRIMARY KEY (id_image, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_image_type (
  id_image_type int(10) unsigned NOT NULL AUTO_INCREMENT,
  name varchar(64) NOT NULL,
  width int(10) unsigned NOT NULL,
  height int(10) unsigned NOT NULL,
  products tinyint(1) NOT NULL DEFAULT 1,
  categories tinyint(1) NOT NULL DEFAULT 1,
  manufacturers tinyint(1) NOT NULL DEFAULT 1,
  PRIMARY KEY (id_image_type)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- features and attachments
CREATE TABLE ps_feature (
  id_feature int(10) unsigned NOT NULL AUTO_INCREMENT,
  position int(10) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_feature)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_feature_lang (
  id_feature int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(128) DEFAULT NULL,
  PRIMARY KEY (id_feature, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_feature_shop (
  id_feature int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  PRIMARY KEY (id_feature, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_feature_value (
  id_feature_value int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_feature int(10) unsigned NOT NULL,
  custom tinyint(3) unsigned DEFAULT NULL,
  PRIMARY KEY (id_feature_value),
  KEY feature (id_feature)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_feature_value_lang (
  id_feature_value int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  value varchar(255) DEFAULT NULL,
  PRIMARY KEY (id_feature_value, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_feature_product (
  id_feature int(10) unsigned NOT NULL,
  id_product int(10) unsigned NOT NULL,
  id_feature_value int(10) unsigned NOT NULL,
  PRIMARY KEY (id_feature, id_product),
  KEY id_product (id_product)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- module table (feature visibility module)
CREATE TABLE ps_pf_show_features (
  feature_id int(10) unsigned NOT NULL,
  `show` tinyint(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (feature_id)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attachment (
  id_attachment int(10) unsigned NOT NULL AUTO_INCREMENT,
  file varchar(40) NOT NULL,
  file_name varchar(128) NOT NULL,
  file_size bigint(10) unsigned NOT NULL DEFAULT 0,
  mime varchar(128) NOT NULL,
  PRIMARY KEY (id_attachment)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_attachment_lang (
  id_attachment int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(32) DEFAULT NULL,
  description text,
  PRIMARY KEY (id_attachment, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_product_attachment (
  id_product int(10) unsigned NOT NULL,
  id_attachment int(10) unsigned NOT NULL,
  PRIMARY KEY (id_product, id_attachment)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- search
CREATE TABLE ps_search_word (
  id_word int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_lang int(10) unsigned NOT NULL,
  word varchar(15) NOT NULL,
  PRIMARY KEY (id_word),
  UNIQUE KEY id_lang (id_lang, id_shop, word)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_search_index (
  id_product int(11) unsigned NOT NULL,
  id_word int(11) unsigned NOT NULL,
  weight smallint(4) unsigned NOT NULL DEFAULT 1,
  PRIMARY KEY (id_word, id_product),
  KEY id_product (id_product)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- customer groups
CREATE TABLE ps_group (
  id_group int(10) unsigned NOT NULL AUTO_INCREMENT,
  reduction decimal(17,2) NOT NULL DEFAULT 0,
  price_display_method tinyint(4) NOT NULL DEFAULT 0,
  show_prices tinyint(1) unsigned NOT NULL DEFAULT 1,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_group_lang (
  id_group int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(32) NOT NULL,
  PRIMARY KEY (id_group, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_group_shop (
  id_group int(11) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL,
  PRIMARY KEY (id_group, id_shop)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- countries
CREATE TABLE ps_country (
  id_country int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_zone int(10) unsigned NOT NULL,
  id_currency int(10) unsigned NOT NULL DEFAULT 0,
  iso_code varchar(3) NOT NULL,
  call_prefix int(10) NOT NULL DEFAULT 0,
  active tinyint(1) unsigned NOT NULL DEFAULT 0,
  contains_states tinyint(1) NOT NULL DEFAULT 0,
  need_identification_number tinyint(1) NOT NULL DEFAULT 0,
  need_zip_code tinyint(1) NOT NULL DEFAULT 1,
  zip_code_format varchar(12) NOT NULL DEFAULT '',
  display_tax_label tinyint(1) NOT NULL,
  PRIMARY KEY (id_country)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_country_lang (
  id_country int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(64) NOT NULL,
  PRIMARY KEY (id_country, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_state (
  id_state int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_country int(11) unsigned NOT NULL,
  id_zone int(11) unsigned NOT NULL,
  name varchar(64) NOT NULL,
  iso_code varchar(7) NOT NULL,
  tax_behavior smallint(1) NOT NULL DEFAULT 0,
  active tinyint(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (id_state),
  KEY id_country (id_country)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- customers
CREATE TABLE ps_customer (
  id_customer int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_shop_group int(11) unsigned NOT NULL DEFAULT 1,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_gender int(10) unsigned NOT NULL DEFAULT 0,
  id_default_group int(10) unsigned NOT NULL DEFAULT 1,
  id_lang int(10) unsigned DEFAULT NULL,
  company varchar(64) DEFAULT NULL,
  firstname varchar(32) NOT NULL,
  lastname varchar(32) NOT NULL,
  email varchar(128) NOT NULL,
  passwd varchar(60) NOT NULL,
  last_passwd_gen timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP,
  birthday date DEFAULT NULL,
  newsletter tinyint(1) unsigned NOT NULL DEFAULT 0,
  newsletter_date_add datetime DEFAULT NULL,
  optin tinyint(1) unsigned NOT NULL DEFAULT 0,
  secure_key varchar(32) NOT NULL DEFAULT '-1',
  active tinyint(1) unsigned NOT NULL DEFAULT 0,
  is_guest tinyint(1) NOT NULL DEFAULT 0,
  deleted tinyint(1) NOT NULL DEFAULT 0,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_customer),
  KEY customer_email (email)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_customer_group (
  id_customer int(10) unsigned NOT NULL,
  id_group int(10) unsigned NOT NULL,
  PRIMARY KEY (id_customer, id_group)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_address (
  id_address int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_country int(10) unsigned NOT NULL,
  id_state int(10) unsigned DEFAULT NULL,
  id_customer int(10) unsigned NOT NULL DEFAULT 0,
  id_manufacturer int(10) unsigned NOT NULL DEFAULT 0,
  id_supplier int(10) unsigned NOT NULL DEFAULT 0,
  id_warehouse int(10) unsigned NOT NULL DEFAULT 0,
  alias varchar(32) NOT NULL,
  company varchar(64) DEFAULT NULL,
  lastname varchar(32) NOT NULL,
  firstname varchar(32) NOT NULL,
  address1 varchar(128) NOT NULL,
  address2 varchar(128) DEFAULT NULL,
  postcode varchar(12) DEFAULT NULL,
  city varchar(64) NOT NULL,
  other text,
  phone varchar(32) DEFAULT NULL,
  phone_mobile varchar(32) DEFAULT NULL,
  vat_number varchar(32) DEFAULT NULL,
  dni varchar(16) DEFAULT NULL,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  active tinyint(1) unsigned NOT NULL DEFAULT 1,
  deleted tinyint(1) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_address),
  KEY id_customer (id_customer)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- module table (customer documents module): invoices uploaded to /facturas/
CREATE TABLE ps_nkm_customer_file (
  id_nkm_customer_file int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_customer int(10) unsigned NOT NULL,
  display_name varchar(255) NOT NULL,
  filename varchar(255) NOT NULL,
  link varchar(255) DEFAULT NULL,
  active tinyint(1) unsigned NOT NULL DEFAULT 1,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_nkm_customer_file),
  UNIQUE KEY customer_filename (id_customer, filename)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------- orders
CREATE TABLE ps_carrier_lang (
  id_carrier int(10) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_lang int(10) unsigned NOT NULL,
  delay varchar(128) DEFAULT NULL,
  PRIMARY KEY (id_lang, id_shop, id_carrier)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_orders (
  id_order int(10) unsigned NOT NULL AUTO_INCREMENT,
  reference varchar(9) DEFAULT NULL,
  id_shop_group int(11) unsigned NOT NULL DEFAULT 1,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  id_carrier int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  id_customer int(10) unsigned NOT NULL,
  id_currency int(10) unsigned NOT NULL DEFAULT 1,
  id_address_delivery int(10) unsigned NOT NULL,
  id_address_invoice int(10) unsigned NOT NULL,
  current_state int(10) unsigned NOT NULL DEFAULT 0,
  payment varchar(255) NOT NULL,
  gift_message text,
  total_discounts decimal(17,2) NOT NULL DEFAULT 0,
  total_paid decimal(17,2) NOT NULL DEFAULT 0,
  total_products decimal(17,2) NOT NULL DEFAULT 0,
  total_products_wt decimal(17,2) NOT NULL DEFAULT 0,
  total_shipping decimal(17,2) NOT NULL DEFAULT 0,
  total_shipping_tax_excl decimal(17,2) NOT NULL DEFAULT 0,
  carrier_tax_rate decimal(10,3) NOT NULL DEFAULT 0,
  total_wrapping decimal(17,2) NOT NULL DEFAULT 0,
  invoice_date datetime NOT NULL,
  delivery_date datetime NOT NULL,
  valid int(1) unsigned NOT NULL DEFAULT 0,
  date_add datetime NOT NULL,
  date_upd datetime NOT NULL,
  PRIMARY KEY (id_order),
  KEY id_customer (id_customer)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_order_detail (
  id_order_detail int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_order int(10) unsigned NOT NULL,
  id_shop int(11) unsigned NOT NULL DEFAULT 1,
  product_id int(10) unsigned NOT NULL,
  product_attribute_id int(10) unsigned DEFAULT NULL,
  product_name varchar(255) NOT NULL,
  product_quantity int(10) unsigned NOT NULL DEFAULT 0,
  product_price decimal(20,6) NOT NULL DEFAULT 0,
  reduction_percent decimal(10,2) NOT NULL DEFAULT 0,
  reduction_amount decimal(20,6) NOT NULL DEFAULT 0,
  product_ean13 varchar(13) DEFAULT NULL,
  product_reference varchar(32) DEFAULT NULL,
  product_weight decimal(20,6) NOT NULL DEFAULT 0,
  ecotax decimal(21,6) NOT NULL DEFAULT 0,
  ecotax_tax_rate decimal(5,3) NOT NULL DEFAULT 0,
  total_price_tax_incl decimal(20,6) NOT NULL DEFAULT 0,
  total_price_tax_excl decimal(20,6) NOT NULL DEFAULT 0,
  unit_price_tax_incl decimal(20,6) NOT NULL DEFAULT 0,
  unit_price_tax_excl decimal(20,6) NOT NULL DEFAULT 0,
  original_product_price decimal(20,6) NOT NULL DEFAULT 0,
  PRIMARY KEY (id_order_detail),
  KEY order_detail_order (id_order)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_order_detail_tax (
  id_order_detail int(11) NOT NULL,
  id_tax int(11) NOT NULL,
  unit_amount decimal(16,6) NOT NULL DEFAULT 0,
  total_amount decimal(16,6) NOT NULL DEFAULT 0,
  KEY id_order_detail (id_order_detail),
  KEY id_tax (id_tax)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_order_state (
  id_order_state int(10) unsigned NOT NULL AUTO_INCREMENT,
  invoice tinyint(1) unsigned DEFAULT 0,
  send_email tinyint(1) unsigned NOT NULL DEFAULT 0,
  module_name varchar(255) DEFAULT NULL,
  color varchar(32) DEFAULT NULL,
  unremovable tinyint(1) unsigned NOT NULL,
  hidden tinyint(1) unsigned NOT NULL DEFAULT 0,
  logable tinyint(1) NOT NULL DEFAULT 0,
  delivery tinyint(1) unsigned NOT NULL DEFAULT 0,
  shipped tinyint(1) unsigned NOT NULL DEFAULT 0,
  paid tinyint(1) unsigned NOT NULL DEFAULT 0,
  deleted tinyint(1) unsigned NOT NULL DEFAULT 0,
  PRIMARY KEY (id_order_state)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_order_state_lang (
  id_order_state int(10) unsigned NOT NULL,
  id_lang int(10) unsigned NOT NULL,
  name varchar(64) NOT NULL,
  template varchar(64) NOT NULL,
  PRIMARY KEY (id_order_state, id_lang)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_order_history (
  id_order_history int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_employee int(10) unsigned NOT NULL,
  id_order int(10) unsigned NOT NULL,
  id_order_state int(10) unsigned NOT NULL,
  date_add datetime NOT NULL,
  PRIMARY KEY (id_order_history),
  KEY order_history_order (id_order)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE ps_message (
  id_message int(10) unsigned NOT NULL AUTO_INCREMENT,
  id_cart int(10) unsigned DEFAULT NULL,
  id_customer int(10) unsigned NOT NULL,
  id_employee int(10) unsigned DEFAULT NULL,
  id_order int(10) unsigned NOT NULL,
  message text NOT NULL,
  private tinyint(1) unsigned NOT NULL DEFAULT 1,
  date_add datetime NOT NULL,
  PRIMARY KEY (id_message),
  KEY message_order (id_order)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- module table (marketplace orders module): the marketplace's own order id of a shop order
CREATE TABLE ps_marketplace_orders (
  id_order int(10) unsigned NOT NULL,
  mp_order_id varchar(64) NOT NULL,
  PRIMARY KEY (id_order)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ================================================================ small data set
-- One shop (id_shop 1), three languages, a category tree (nleft/nright worked out), three taxes,
-- two manufacturers, three products (one with size/colour combinations), two customers with
-- addresses, three orders with their lines, the standard order states.

INSERT INTO ps_lang (id_lang, name, active, iso_code, language_code) VALUES
 (1, 'Español (Spanish)', 1, 'es', 'es-es'),
 (2, 'English (English)', 1, 'en', 'en-us'),
 (3, 'Català (Catalan)', 1, 'ca', 'ca-es');

INSERT INTO ps_configuration (id_shop_group, id_shop, name, value, date_add, date_upd) VALUES
 (NULL, NULL, 'PS_LANG_DEFAULT', '1', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'PS_COUNTRY_DEFAULT', '6', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'PS_SHOP_NAME', 'Tienda de pruebas', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'PS_SHOP_DOMAIN', '127.0.0.1:8080', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'PS_SEARCH_MINWORDLEN', '3', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'PS_NB_DAYS_NEW_PRODUCT', '20', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'PS_PACK_FEATURE_ACTIVE', NULL, '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (NULL, NULL, 'MOD_BLOCKTOPMENU_ITEMS', 'CAT3,CAT4', '2024-01-01 00:00:00', '2024-01-01 00:00:00');

-- Root 1 > Inicio 2 > (Ropa 3 > Camisetas 5), (Calzado 4)
INSERT INTO ps_category (id_category, id_parent, id_shop_default, level_depth, nleft, nright, active, date_add, date_upd, position, is_root_category) VALUES
 (1, 0, 1, 0, 1, 10, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00', 0, 0),
 (2, 1, 1, 1, 2, 9, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00', 0, 1),
 (3, 2, 1, 2, 3, 6, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00', 0, 0),
 (4, 2, 1, 2, 7, 8, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00', 1, 0),
 (5, 3, 1, 3, 4, 5, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00', 0, 0);
INSERT INTO ps_category_lang (id_category, id_shop, id_lang, name, description, link_rewrite, meta_title, meta_keywords, meta_description) VALUES
 (1, 1, 1, 'Raíz', '', 'raiz', '', '', ''), (1, 1, 2, 'Root', '', 'root', '', '', ''), (1, 1, 3, 'Arrel', '', 'arrel', '', '', ''),
 (2, 1, 1, 'Inicio', '', 'inicio', '', '', ''), (2, 1, 2, 'Home', '', 'home', '', '', ''), (2, 1, 3, 'Inici', '', 'inici', '', '', ''),
 (3, 1, 1, 'Ropa', 'Ropa de deporte', 'ropa', '', '', ''), (3, 1, 2, 'Clothes', '', 'clothes', '', '', ''), (3, 1, 3, 'Roba', '', 'roba', '', '', ''),
 (4, 1, 1, 'Calzado', 'Zapatillas', 'calzado', '', '', ''), (4, 1, 2, 'Shoes', '', 'shoes', '', '', ''), (4, 1, 3, 'Calçat', '', 'calcat', '', '', ''),
 (5, 1, 1, 'Camisetas', '', 'camisetas', '', '', ''), (5, 1, 2, 'T-shirts', '', 't-shirts', '', '', ''), (5, 1, 3, 'Samarretes', '', 'samarretes', '', '', '');
INSERT INTO ps_category_group (id_category, id_group) VALUES
 (1,1),(1,2),(1,3),(2,1),(2,2),(2,3),(3,1),(3,2),(3,3),(4,1),(4,2),(4,3),(5,1),(5,2),(5,3);
INSERT INTO ps_category_shop (id_category, id_shop, position) VALUES (1,1,0),(2,1,0),(3,1,0),(4,1,1),(5,1,0);

INSERT INTO ps_group (id_group, reduction, price_display_method, show_prices, date_add, date_upd) VALUES
 (1, 0, 0, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (2, 0, 0, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (3, 0, 0, 1, '2024-01-01 00:00:00', '2024-01-01 00:00:00');
INSERT INTO ps_group_lang (id_group, id_lang, name) VALUES
 (1,1,'Visitante'),(1,2,'Visitor'),(1,3,'Visitant'),(2,1,'Invitado'),(2,2,'Guest'),(2,3,'Convidat'),
 (3,1,'Cliente'),(3,2,'Customer'),(3,3,'Client');
INSERT INTO ps_group_shop (id_group, id_shop) VALUES (1,1),(2,1),(3,1);

INSERT INTO ps_tax (id_tax, rate, active, deleted) VALUES (1, 21.000, 1, 0), (2, 10.000, 1, 0), (3, 4.000, 1, 0);
INSERT INTO ps_tax_lang (id_tax, id_lang, name) VALUES
 (1,1,'IVA ES 21%'),(1,2,'IVA ES 21%'),(1,3,'IVA ES 21%'),(2,1,'IVA ES 10%'),(2,2,'IVA ES 10%'),(2,3,'IVA ES 10%'),
 (3,1,'IVA ES 4%'),(3,2,'IVA ES 4%'),(3,3,'IVA ES 4%');
INSERT INTO ps_tax_rules_group (id_tax_rules_group, name, active, deleted, date_add, date_upd) VALUES
 (1, 'ES Standard Rate (21%)', 1, 0, '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (2, 'ES Reduced Rate (10%)', 1, 0, '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (3, 'ES Super Reduced Rate (4%)', 1, 0, '2024-01-01 00:00:00', '2024-01-01 00:00:00');
INSERT INTO ps_tax_rules_group_shop (id_tax_rules_group, id_shop) VALUES (1,1),(2,1),(3,1);
INSERT INTO ps_tax_rule (id_tax_rules_group, id_country, id_state, zipcode_from, zipcode_to, id_tax, behavior, description) VALUES
 (1, 6, 0, '0', '0', 1, 0, ''), (2, 6, 0, '0', '0', 2, 0, ''), (3, 6, 0, '0', '0', 3, 0, '');

INSERT INTO ps_country (id_country, id_zone, id_currency, iso_code, call_prefix, active, contains_states, need_identification_number, need_zip_code, zip_code_format, display_tax_label) VALUES
 (6, 1, 0, 'ES', 34, 1, 1, 1, 1, 'NNNNN', 1),
 (8, 1, 0, 'FR', 33, 1, 0, 0, 1, 'NNNNN', 1),
 (15, 1, 0, 'PT', 351, 1, 0, 0, 1, 'NNNN-NNN', 1);
INSERT INTO ps_country_lang (id_country, id_lang, name) VALUES
 (6,1,'España'),(6,2,'Spain'),(6,3,'Espanya'),(8,1,'Francia'),(8,2,'France'),(8,3,'França'),
 (15,1,'Portugal'),(15,2,'Portugal'),(15,3,'Portugal');
INSERT INTO ps_state (id_state, id_country, id_zone, name, iso_code, tax_behavior, active) VALUES
 (1, 6, 1, 'Barcelona', 'ES-B', 0, 1), (2, 6, 1, 'Madrid', 'ES-M', 0, 1), (3, 6, 1, 'Valencia', 'ES-V', 0, 1);

INSERT INTO ps_manufacturer (id_manufacturer, name, date_add, date_upd, active) VALUES
 (1, 'Deportes Sol', '2024-01-01 00:00:00', '2024-01-01 00:00:00', 1),
 (2, 'Calzados Mar', '2024-01-01 00:00:00', '2024-01-01 00:00:00', 1);
INSERT INTO ps_manufacturer_lang (id_manufacturer, id_lang, description, short_description, meta_title, meta_keywords, meta_description) VALUES
 (1,1,'','','','',''),(1,2,'','','','',''),(1,3,'','','','',''),(2,1,'','','','',''),(2,2,'','','','',''),(2,3,'','','','','');
INSERT INTO ps_manufacturer_shop (id_manufacturer, id_shop) VALUES (1,1),(2,1);

INSERT INTO ps_product (id_product, id_manufacturer, id_category_default, id_shop_default, id_tax_rules_group, ean13, quantity, minimal_quantity, price, wholesale_price, reference, supplier_reference, weight, active, available_for_order, available_date, show_price, indexed, visibility, date_add, date_upd) VALUES
 (1, 1, 5, 1, 1, '8412345000017', 25, 1, 12.396694, 5.000000, 'CAM001', '', 0.200000, 1, 1, '2024-01-01', 1, 1, 'both', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (2, 2, 4, 1, 1, '8412345000024', 8, 1, 49.586777, 20.000000, 'ZAP001', '', 0.900000, 1, 1, '2024-01-01', 1, 1, 'both', '2024-01-01 00:00:00', '2024-01-01 00:00:00'),
 (3, 1, 5, 1, 1, '8412345000031', 10, 1, 16.528926, 7.000000, 'CAM002', '', 0.250000, 1, 1, '2024-01-01', 1, 1, 'both', '2024-01-01 00:00:00', '2024-01-01 00:00:00');
INSERT INTO ps_product_shop (id_product, id_shop, id_category_default, id_tax_rules_group, minimal_quantity, price, wholesale_price, active, available_for_order, available_date, show_price, indexed, visibility, date_add, date_upd)
 SELECT id_product, 1, id_category_default, id_tax_rules_group, minimal_quantity, price, wholesale_price, active, available_for_order, available_date, show_price, indexed, visibility, date_add, date_upd FROM ps_product;
INSERT INTO ps_product_lang (id_product, id_shop, id_lang, description, description_short, link_rewrite, meta_description, meta_keywords, meta_title, name, available_now, available_later) VALUES
 (1,1,1,'<p>Camiseta técnica de algodón.</p>','<p>Camiseta básica</p>','camiseta-basica','','','','Camiseta básica','En stock',''),
 (1,1,2,'<p>Cotton technical t-shirt.</p>','<p>Basic t-shirt</p>','basic-t-shirt','','','','Basic t-shirt','In stock',''),
 (1,1,3,'<p>Samarreta tècnica de cotó.</p>','<p>Samarreta bàsica</p>','samarreta-basica','','','','Samarreta bàsica','En estoc',''),
 (2,1,1,'<p>Zapatilla para correr.</p>','<p>Zapatilla running</p>','zapatilla-running','','','','Zapatilla running','En stock',''),
 (2,1,2,'<p>Running shoe.</p>','<p>Running shoe</p>','running-shoe','','','','Running shoe','In stock',''),
 (2,1,3,'<p>Sabatilla per córrer.</p>','<p>Sabatilla running</p>','sabatilla-running','','','','Sabatilla running','En estoc',''),
 (3,1,1,'<p>Camiseta en tallas y colores.</p>','<p>Camiseta tallas</p>','camiseta-tallas','','','','Camiseta tallas y colores','En stock',''),
 (3,1,2,'<p>T-shirt in sizes and colours.</p>','<p>T-shirt sizes</p>','t-shirt-sizes','','','','T-shirt sizes and colours','In stock',''),
 (3,1,3,'<p>Samarreta en talles i colors.</p>','<p>Samarreta talles</p>','samarreta-talles','','','','Samarreta talles i colors','En estoc','');
INSERT INTO ps_category_product (id_category, id_product, position) VALUES (2,1,0),(3,1,0),(5,1,0),(2,2,1),(4,2,0),(2,3,2),(3,3,1),(5,3,1);
INSERT INTO ps_stock_available (id_product, id_product_attribute, id_shop, id_shop_group, quantity, depends_on_stock, out_of_stock) VALUES
 (1,0,1,0,25,0,2),(2,0,1,0,8,0,2),(3,0,1,0,10,0,2),(3,1,1,0,4,0,2),(3,2,1,0,6,0,2);
INSERT INTO ps_specific_price (id_specific_price, id_product, id_shop, id_group, id_customer, id_product_attribute, price, from_quantity, reduction, reduction_tax, reduction_type, `from`, `to`) VALUES
 (1, 2, 1, 0, 0, 0, -1, 1, 0.100000, 1, 'percentage', '2024-01-01 00:00:00', '2099-01-01 23:59:59');

-- Attribute groups 1 (Talla) and 2 (Color) as the program keeps them; attribute ids are the
-- program's own: "1"/"2" & CalcularIdAtributo(name).
INSERT INTO ps_attribute_group (id_attribute_group, is_color_group, group_type, position) VALUES (1,0,'select',0),(2,1,'select',1);
INSERT INTO ps_attribute_group_lang (id_attribute_group, id_lang, name, public_name) VALUES
 (1,1,'Talla','Talla'),(1,2,'Size','Size'),(1,3,'Talla','Talla'),(2,1,'Color','Color'),(2,2,'Colour','Colour'),(2,3,'Color','Color');
INSERT INTO ps_attribute_group_shop (id_attribute_group, id_shop) VALUES (1,1),(2,1);
INSERT INTO ps_attribute (id_attribute, id_attribute_group, color, position) VALUES
 (183571787, 1, '', 0), (177456533, 1, '', 1), (28522688000, 2, '#0000FF', 0);
INSERT INTO ps_attribute_lang (id_attribute, id_lang, name) VALUES
 (183571787,1,'S'),(183571787,2,'S'),(183571787,3,'S'),(177456533,1,'M'),(177456533,2,'M'),(177456533,3,'M'),
 (28522688000,1,'AZUL'),(28522688000,2,'BLUE'),(28522688000,3,'BLAU');
INSERT INTO ps_attribute_shop (id_attribute, id_shop) VALUES (183571787,1),(177456533,1),(28522688000,1);
INSERT INTO ps_product_attribute (id_product_attribute, id_product, reference, wholesale_price, price, quantity, weight, default_on, minimal_quantity, available_date) VALUES
 (1, 3, 'CAM002·#·S·#·AZU', 0, 0, 4, 0, 1, 1, '2024-01-01'),
 (2, 3, 'CAM002·#·M·#·AZU', 0, 0, 6, 0, 0, 1, '2024-01-01');
INSERT INTO ps_product_attribute_combination (id_attribute, id_product_attribute) VALUES
 (183571787,1),(28522688000,1),(177456533,2),(28522688000,2);
INSERT INTO ps_product_attribute_shop (id_product, id_product_attribute, id_shop, price, default_on, minimal_quantity, available_date) VALUES
 (3,1,1,0,1,1,'2024-01-01'),(3,2,1,0,NULL,1,'2024-01-01');

INSERT INTO ps_feature (id_feature, position) VALUES (1, 0);
INSERT INTO ps_feature_lang (id_feature, id_lang, name) VALUES (1,1,'Composición'),(1,2,'Composition'),(1,3,'Composició');
INSERT INTO ps_feature_shop (id_feature, id_shop) VALUES (1,1);
INSERT INTO ps_feature_value (id_feature_value, id_feature, custom) VALUES (1, 1, 0);
INSERT INTO ps_feature_value_lang (id_feature_value, id_lang, value) VALUES (1,1,'Algodón'),(1,2,'Cotton'),(1,3,'Cotó');
INSERT INTO ps_feature_product (id_feature, id_product, id_feature_value) VALUES (1,1,1),(1,3,1);

-- PrestaShop 1.6 image sizes
INSERT INTO ps_image_type (id_image_type, name, width, height, products, categories, manufacturers) VALUES
 (1, 'cart_default', 80, 80, 1, 0, 0),
 (2, 'small_default', 98, 98, 1, 1, 1),
 (3, 'medium_default', 125, 125, 1, 1, 1),
 (4, 'home_default', 250, 250, 1, 0, 0),
 (5, 'large_default', 458, 458, 1, 0, 1),
 (6, 'thickbox_default', 800, 800, 1, 0, 0),
 (7, 'category_default', 870, 217, 0, 1, 0);

INSERT INTO ps_customer (id_customer, id_shop_group, id_shop, id_gender, id_default_group, id_lang, company, firstname, lastname, email, passwd, last_passwd_gen, birthday, newsletter, newsletter_date_add, optin, secure_key, active, is_guest, deleted, date_add, date_upd) VALUES
 (1, 1, 1, 1, 3, 1, '', 'Juan', 'García López', 'juan.garcia@example.com', MD5('cliente1'), '2024-01-10 10:00:00', '1980-05-12', 1, '2024-01-10 10:00:00', 0, MD5('k1'), 1, 0, 0, '2024-01-10 10:00:00', '2024-01-10 10:00:00'),
 (2, 1, 1, 2, 3, 1, 'Deportes Vila SL', 'Maria', 'Vila Puig', 'maria.vila@example.com', MD5('cliente2'), '2024-02-03 09:30:00', NULL, 0, NULL, 0, MD5('k2'), 1, 0, 0, '2024-02-03 09:30:00', '2024-02-03 09:30:00');
INSERT INTO ps_customer_group (id_customer, id_group) VALUES (1,3),(2,3);
INSERT INTO ps_address (id_address, id_country, id_state, id_customer, alias, company, lastname, firstname, address1, address2, postcode, city, other, phone, phone_mobile, vat_number, dni, date_add, date_upd, active, deleted) VALUES
 (1, 6, 2, 1, 'Mi casa', '', 'García López', 'Juan', 'Calle Mayor 1', '2º B', '28013', 'Madrid', '', '910000001', '600000001', '', '12345678Z', '2024-01-10 10:00:00', '2024-01-10 10:00:00', 1, 0),
 (2, 6, 1, 2, 'Tienda', 'Deportes Vila SL', 'Vila Puig', 'Maria', 'Carrer de Balmes 100', '', '08008', 'Barcelona', 'Horario 9-14', '930000002', '600000002', 'ESB12345678', 'B12345678', '2024-02-03 09:30:00', '2024-02-03 09:30:00', 1, 0),
 (3, 6, 1, 2, 'Almacén', 'Deportes Vila SL', 'Vila Puig', 'Maria', 'Polígono Sur 5', '', '08940', 'Cornellà de Llobregat', '', '930000003', '', '', 'B12345678', '2024-02-03 09:35:00', '2024-02-03 09:35:00', 1, 0);

INSERT INTO ps_carrier_lang (id_carrier, id_shop, id_lang, delay) VALUES
 (1,1,1,'Recogida en tienda'),(1,1,2,'Pick up in-store'),(1,1,3,'Recollida a la botiga'),
 (2,1,1,'Entrega en 24-48 horas'),(2,1,2,'Delivery in 24-48 hours'),(2,1,3,'Lliurament en 24-48 hores');

INSERT INTO ps_order_state (id_order_state, invoice, send_email, module_name, color, unremovable, hidden, logable, delivery, shipped, paid, deleted) VALUES
 (1, 0, 1, 'cheque', '#4169E1', 1, 0, 0, 0, 0, 0, 0),
 (2, 1, 1, '', '#32CD32', 1, 0, 1, 0, 0, 1, 0),
 (3, 1, 1, '', '#FF8C00', 1, 0, 1, 1, 0, 1, 0),
 (4, 1, 1, '', '#8A2BE2', 1, 0, 1, 1, 1, 1, 0),
 (5, 1, 0, '', '#108510', 1, 0, 1, 1, 1, 1, 0),
 (6, 0, 1, '', '#DC143C', 1, 0, 0, 0, 0, 0, 0),
 (7, 1, 1, '', '#ec2e15', 1, 0, 0, 0, 0, 0, 0),
 (8, 0, 1, '', '#8f0621', 1, 0, 0, 0, 0, 0, 0),
 (10, 0, 1, 'bankwire', '#4169E1', 1, 0, 0, 0, 0, 0, 0);
INSERT INTO ps_order_state_lang (id_order_state, id_lang, name, template) VALUES
 (1,1,'En espera de pago por cheque','cheque'),(2,1,'Pago aceptado','payment'),(3,1,'Preparación en curso','preparation'),
 (4,1,'Enviado','shipped'),(5,1,'Entregado',''),(6,1,'Cancelado','order_canceled'),(7,1,'Reembolso','refund'),
 (8,1,'Error en pago','payment_error'),(10,1,'En espera de pago por transferencia bancaria','bankwire'),
 (1,2,'Awaiting check payment','cheque'),(2,2,'Payment accepted','payment'),(3,2,'Processing in progress','preparation'),
 (4,2,'Shipped','shipped'),(5,2,'Delivered',''),(6,2,'Canceled','order_canceled'),(7,2,'Refunded','refund'),
 (8,2,'Payment error','payment_error'),(10,2,'Awaiting bank wire payment','bankwire'),
 (1,3,'En espera de pagament per xec','cheque'),(2,3,'Pagament acceptat','payment'),(3,3,'Preparació en curs','preparation'),
 (4,3,'Enviat','shipped'),(5,3,'Lliurat',''),(6,3,'Cancel·lat','order_canceled'),(7,3,'Reemborsament','refund'),
 (8,3,'Error en el pagament','payment_error'),(10,3,'En espera de pagament per transferència bancària','bankwire');

INSERT INTO ps_orders (id_order, reference, id_shop_group, id_shop, id_carrier, id_lang, id_customer, id_currency, id_address_delivery, id_address_invoice, current_state, payment, gift_message, total_discounts, total_paid, total_products, total_products_wt, total_shipping, total_shipping_tax_excl, carrier_tax_rate, total_wrapping, invoice_date, delivery_date, valid, date_add, date_upd) VALUES
 (1, 'XKBKNABJK', 1, 1, 2, 1, 1, 1, 1, 1, 2, 'Transferencia bancaria', '', 0, 34.95, 24.79, 30.00, 4.95, 4.09, 21.000, 0, '2024-03-01 12:05:00', '0000-00-00 00:00:00', 1, '2024-03-01 12:00:00', '2024-03-01 12:05:00'),
 (2, 'OHSATSERP', 1, 1, 2, 1, 2, 1, 3, 2, 3, 'Pago con tarjeta', 'Entregar por la mañana', 0, 128.95, 101.65, 123.00, 5.95, 4.92, 21.000, 0, '2024-03-02 09:10:00', '0000-00-00 00:00:00', 1, '2024-03-02 09:00:00', '2024-03-02 09:10:00'),
 (3, 'FFATNOMMJ', 1, 1, 1, 1, 1, 1, 1, 1, 10, 'Transferencia bancaria', '', 0, 20.00, 16.53, 20.00, 0, 0, 0, 0, '0000-00-00 00:00:00', '0000-00-00 00:00:00', 0, '2024-03-05 18:30:00', '2024-03-05 18:30:00');
INSERT INTO ps_order_detail (id_order_detail, id_order, id_shop, product_id, product_attribute_id, product_name, product_quantity, product_price, reduction_percent, reduction_amount, product_ean13, product_reference, product_weight, total_price_tax_incl, total_price_tax_excl, unit_price_tax_incl, unit_price_tax_excl, original_product_price) VALUES
 (1, 1, 1, 1, 0, 'Camiseta básica', 2, 12.396694, 0, 0, '8412345000017', 'CAM001', 0.200000, 30.000000, 24.793388, 15.000000, 12.396694, 12.396694),
 (2, 2, 1, 2, 0, 'Zapatilla running', 2, 49.586777, 10.00, 0, '8412345000024', 'ZAP001', 0.900000, 108.000000, 89.256198, 54.000000, 44.628099, 49.586777),
 (3, 2, 1, 1, 0, 'Camiseta básica', 1, 12.396694, 0, 0, '8412345000017', 'CAM001', 0.200000, 15.000000, 12.396694, 15.000000, 12.396694, 12.396694),
 (4, 3, 1, 3, 2, 'Camiseta tallas y colores - Talla : M, Color : AZUL', 1, 16.528926, 0, 0, '8412345000031', 'CAM002·#·M·#·AZU', 0.250000, 20.000000, 16.528926, 20.000000, 16.528926, 16.528926);
INSERT INTO ps_order_detail_tax (id_order_detail, id_tax, unit_amount, total_amount) VALUES
 (1, 1, 2.603306, 5.206612), (2, 1, 9.371901, 18.743802), (3, 1, 2.603306, 2.603306), (4, 1, 3.471074, 3.471074);
INSERT INTO ps_order_history (id_order_history, id_employee, id_order, id_order_state, date_add) VALUES
 (1, 0, 1, 10, '2024-03-01 12:00:00'), (2, 1, 1, 2, '2024-03-01 12:05:00'),
 (3, 0, 2, 2, '2024-03-02 09:00:00'), (4, 1, 2, 3, '2024-03-02 09:10:00'),
 (5, 0, 3, 10, '2024-03-05 18:30:00');
INSERT INTO ps_message (id_cart, id_customer, id_employee, id_order, message, private, date_add) VALUES
 (2, 2, 0, 2, 'Por favor, llamar antes de entregar.', 0, '2024-03-02 09:00:00');
INSERT INTO ps_marketplace_orders (id_order, mp_order_id) VALUES (2, '405-1234567-1234567');
