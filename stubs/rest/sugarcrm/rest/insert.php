<?php
// Runs the INSERT and answers the new row's id.
require __DIR__ . '/../../db.php';
if ($db->query($sql) === false) exit('Error: ' . $db->error);
echo $db->insert_id;
