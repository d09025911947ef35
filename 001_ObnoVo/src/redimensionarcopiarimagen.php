<?php
// Script de la tienda que ObnoVo sube a /img/c/, /img/m/ y /img/p/ (redimensionarcopiarimagen.php):
// redimensiona una imagen JPEG de esa carpeta y la copia.
//   ?archivoorigen=1/2/12.jpg&archivodestino=1/2/12-home_default.jpg&ancho=250&alto=250
//     una copia del tamaño pedido, centrada sobre fondo blanco;
//   ?archivoorigen=1/2/12.jpg&archivodestino=1/2/12.jpg
//     sin ancho ni alto: una copia por cada tamaño de PrestaShop (tabla image_type) de esta carpeta
//     (p productos, c categorías, m fabricantes), llamada <destino>-<tipo>.jpg.
// Las rutas son relativas a la carpeta del script y no pueden salir de ella. Responde una línea por
// imagen escrita ("OK ruta") o "Error ...".
$base = realpath('./');
$origen = isset($_GET['archivoorigen']) ? realpath($base . '/' . $_GET['archivoorigen']) : false;
$carpeta_destino = isset($_GET['archivodestino']) ? realpath(dirname($base . '/' . $_GET['archivodestino'])) : false;
if ($origen === false || strpos($origen, $base . DIRECTORY_SEPARATOR) !== 0 || $carpeta_destino === false
    || ($carpeta_destino !== $base && strpos($carpeta_destino, $base . DIRECTORY_SEPARATOR) !== 0)) {
    exit('Error al copiar');
}
$destino = $carpeta_destino . '/' . basename($_GET['archivodestino']);

if (isset($_GET['ancho']) && isset($_GET['alto'])) {
    $tamanos = array('' => array((int)$_GET['ancho'], (int)$_GET['alto']));
} else {
    $columnas = array('p' => 'products', 'c' => 'categories', 'm' => 'manufacturers');
    $columna = isset($columnas[basename($base)]) ? $columnas[basename($base)] : 'products';
    $bd = conectar_tienda();
    $tamanos = array();
    $res = $bd->query('SELECT name, width, height FROM ' . _DB_PREFIX_ . 'image_type WHERE ' . $columna . '=1 ORDER BY height DESC');
    while ($fila = $res->fetch_assoc()) {
        $tamanos['-' . $fila['name']] = array((int)$fila['width'], (int)$fila['height']);
    }
}

$img = @imagecreatefromjpeg($origen);
if ($img === false) {
    exit('Error al leer ' . $_GET['archivoorigen']);
}
foreach ($tamanos as $sufijo => $tamano) {
    $archivo = $sufijo == '' ? $destino : preg_replace('/\.jpg$/i', '', $destino) . $sufijo . '.jpg';
    if (redimensionar_jpeg($img, $archivo, $tamano[0], $tamano[1])) {
        echo 'OK ' . substr($archivo, strlen($base) + 1) . "\n";
    } else {
        echo 'Error al copiar ' . substr($archivo, strlen($base) + 1) . "\n";
    }
}
imagedestroy($img);

// La imagen cabe entera en ancho x alto sin deformarse; el resto queda en blanco.
function redimensionar_jpeg($img, $archivo, $ancho, $alto)
{
    if ($ancho < 1 || $alto < 1) {
        return false;
    }
    $ancho_original = imagesx($img);
    $alto_original = imagesy($img);
    $escala = min($ancho / $ancho_original, $alto / $alto_original);
    $ancho_nuevo = max(1, (int)round($ancho_original * $escala));
    $alto_nuevo = max(1, (int)round($alto_original * $escala));
    $nueva = imagecreatetruecolor($ancho, $alto);
    imagefilledrectangle($nueva, 0, 0, $ancho, $alto, imagecolorallocate($nueva, 255, 255, 255));
    imagecopyresampled($nueva, $img, (int)(($ancho - $ancho_nuevo) / 2), (int)(($alto - $alto_nuevo) / 2), 0, 0,
        $ancho_nuevo, $alto_nuevo, $ancho_original, $alto_original);
    $ok = imagejpeg($nueva, $archivo, 90);
    imagedestroy($nueva);
    return $ok;
}

// Abre la base de datos de la tienda con los datos de su config/settings.inc.php.
function conectar_tienda()
{
    $carpeta = __DIR__;
    while (!is_file($carpeta . '/config/settings.inc.php') && dirname($carpeta) != $carpeta) {
        $carpeta = dirname($carpeta);
    }
    require_once $carpeta . '/config/settings.inc.php';
    $bd = new mysqli(_DB_SERVER_, _DB_USER_, _DB_PASSWD_, _DB_NAME_);
    $bd->set_charset('utf8mb4');
    return $bd;
}
