<?php
// Runs the UPDATE and answers the number of rows changed.
require __DIR__ . '/../../db.php';
if ($db->query($sql) === false) exit('Error: ' . $db->error);
echo $db->affected_rows;
