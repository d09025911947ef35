<?php
// Script de la tienda que ObnoVo sube a /img/p/ (duplicarimagenes.php): copia una imagen dentro de
// esa carpeta, ?archivoorigen=1/2/12.jpg&archivodestino=1/3/13.jpg (rutas relativas a la carpeta
// del script, que no pueden salir de ella; la carpeta de destino ha de existir).
// Responde "OK ruta" o "Error al copiar ...".
$base = realpath('./');
$archivo = isset($_GET['archivoorigen']) ? realpath($base . '/' . $_GET['archivoorigen']) : false;
$carpeta_destino = isset($_GET['archivodestino']) ? realpath(dirname($base . '/' . $_GET['archivodestino'])) : false;
if ($archivo === false || strpos($archivo, $base . DIRECTORY_SEPARATOR) !== 0 || $carpeta_destino === false
    || ($carpeta_destino !== $base && strpos($carpeta_destino, $base . DIRECTORY_SEPARATOR) !== 0)) {
    exit('Error al copiar');
}
$nuevo_archivo = $carpeta_destino . '/' . basename($_GET['archivodestino']);
if (copy($archivo, $nuevo_archivo)) {
    echo 'OK ' . substr($nuevo_archivo, strlen($base) + 1);
} else {
    echo 'Error al copiar ' . $_GET['archivoorigen'];
}
