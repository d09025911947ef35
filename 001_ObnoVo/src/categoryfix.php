<?php
// Script de la tienda que ObnoVo sube a la raíz (/categoryfix.php) y llama tras cambiar categorías:
// rehace el árbol de categorías de PrestaShop, es decir nleft y nright de la tabla category
// (conjuntos anidados), recorriendo desde las categorías sin padre (id_parent=0) y cada nivel por
// position. Responde "OK n categorias".
$bd = conectar_tienda();
$hijos = array();
$res = $bd->query('SELECT id_category, id_parent FROM ' . _DB_PREFIX_ . 'category ORDER BY id_parent, position, id_category');
while ($fila = $res->fetch_assoc()) {
    $hijos[(int)$fila['id_parent']][] = (int)$fila['id_category'];
}
$contador = 0;
$arbol = array();
numerar(0, $hijos, $contador, $arbol);
$upd = $bd->prepare('UPDATE ' . _DB_PREFIX_ . 'category SET nleft=?, nright=? WHERE id_category=?');
foreach ($arbol as $id_category => $n) {
    $upd->bind_param('iii', $n[0], $n[1], $id_category);
    $upd->execute();
}
echo 'OK ' . count($arbol) . ' categorias';

function numerar($padre, &$hijos, &$contador, &$arbol)
{
    if (!isset($hijos[$padre])) {
        return;
    }
    foreach ($hijos[$padre] as $id_category) {
        if (isset($arbol[$id_category])) {
            continue;
        }
        $arbol[$id_category] = array(++$contador, 0);
        numerar($id_category, $hijos, $contador, $arbol);
        $arbol[$id_category][1] = ++$contador;
    }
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
