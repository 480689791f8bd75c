<?php
// Stand-in for SnapshotLoader's backup web service, a server that cannot be had here: small PHP pages
// served by `php -S 127.0.0.1:8081 -t stubs/rest` over the MariaDB database of schema.sql. Each page
// runs the statement the program posts in the field sSelect, as the service's protocol is.
mysqli_report(MYSQLI_REPORT_OFF);
$db = new mysqli('localhost', 'loader', 'loader', 'backups');
if ($db->connect_errno) {
    http_response_code(500);
    exit('Database unavailable: ' . $db->connect_error);
}
$sql = $_POST['sSelect'] ?? '';
