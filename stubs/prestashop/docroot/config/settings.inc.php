<?php
// Shop docroot stand-in for test runs of 001 (ObnoVo): the PrestaShop 1.6 settings file the program
// downloads over FTP/SFTP (/config/settings.inc.php) to find the shop's MySQL database, and that the
// helper scripts the program uploads read to open it. The database runs on this machine
// (stubs/prestashop/hosts.sh). _COOKIE_KEY_ is a fixed test value (the search cron token is its
// characters 35 to 42).
define('_DB_SERVER_', '127.0.0.1');
define('_DB_NAME_', 'prestashop');
define('_DB_USER_', 'shop');
define('_DB_PASSWD_', 'shop');
define('_DB_PREFIX_', 'ps_');
define('_MYSQL_ENGINE_', 'InnoDB');
define('_PS_CACHING_SYSTEM_', 'CacheMemcache');
define('_PS_CACHE_ENABLED_', '0');
define('_COOKIE_KEY_', 'TestCookieKeyForTheShopStandInOnlyAbCdEfGh0123456789XYZW');
define('_COOKIE_IV_', 'TestIvOnly');
define('_PS_CREATION_DATE_', '2024-01-01');
if (!defined('_PS_VERSION_'))
	define('_PS_VERSION_', '1.6.1.24');
define('_RIJNDAEL_KEY_', 'TestRijndaelKeyOnly0123456789abc');
define('_RIJNDAEL_IV_', 'TestIvOnly000000');
