<?php
// Rows as text: the header row first, rows split by ^^%^, columns by ^%^%.
require __DIR__ . '/../../db.php';
$result = $db->query($sql);
if ($result === false) exit('Error: ' . $db->error);
$rows = [implode('^%^%', array_map(fn($f) => $f->name, $result->fetch_fields()))];
while ($row = $result->fetch_row()) $rows[] = implode('^%^%', array_map('strval', $row));
echo implode('^^%^', $rows);
