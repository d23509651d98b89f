<?php
// VelsaTor publishes its address with ?password=&port=: the caller's address is kept with the port
// and answered. A plain request answers "ip:port" to the programs that look for the server.
$Password = ''; // VelsaTor's RemotePassword; empty refuses to record
$FileName = 'TempFiles/RemoteAddress.txt';
if (isset($_GET['port'])) {
    if ($Password === '' || $_GET['password'] !== $Password) { http_response_code(403); exit('Wrong password.'); }
    file_put_contents($FileName, $_SERVER['REMOTE_ADDR'] . ':' . intval($_GET['port']));
    echo $_SERVER['REMOTE_ADDR'];
} elseif (is_file($FileName)) {
    echo file_get_contents($FileName);
} else {
    http_response_code(404);
    echo 'No address recorded.';
}
