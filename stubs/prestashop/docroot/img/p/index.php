<?php
// Shop docroot stand-in (test runs of 001): keeps this folder, which the program writes to; like
// PrestaShop's own index.php in each folder, it sends a visitor back up instead of listing files.
header('Location: ../');
exit;
