<?php
// RenleTra's access to the site's files (PHPFileAccessClass): each request posts Password, Command
// and its values, and gets "OK", the file, or the text of an error.
require 'PHPLibraries/Messages.php';
$Password = ''; // the text of RenleTra's PHPFileAccessPwd.txt; empty refuses every request
$Keys = array('Directories to add', 'Files to add', 'Files to modify', 'Files to remove', 'Directories to remove',
    'Local WebStats directories to add', 'Local WebStats files to add', 'Local WebStats files to modify');

function Fail($Status, $Text) { http_response_code($Status); exit($Text); }

// TempFiles/ and WebStats/ are written by the site: added when missing, never modified or removed.
function IsSiteFile($Name) { return strpos("$Name/", 'TempFiles/') === 0 || strpos("$Name/", 'WebStats/') === 0; }

function ListFiles($Path, &$Directories, &$Files) {
    foreach (scandir($Path === '' ? '.' : $Path) as $Name) {
        if ($Name === '.' || $Name === '..') continue;
        if (is_dir($Path . $Name)) { $Directories[] = $Path . $Name; ListFiles($Path . $Name . '/', $Directories, $Files); }
        else $Files[$Path . $Name] = md5_file($Path . $Name);
    }
}

// The order page writes each order as tag and value lines, "[OrderNo]", number, ... "[EndOrder]";
// a processed order holds "[Processed]" right after its number.
function ChangeOrder($Command, $OrderNumber) {
    $FileName = 'TempFiles/SoldItems.txt';
    $Text = is_file($FileName) ? file_get_contents($FileName) : '';
    $NewLine = strpos($Text, "\r\n") !== false ? "\r\n" : "\n";
    $Lines = explode("\n", str_replace("\r", '', $Text));
    for ($Start = 0; $Start + 1 < count($Lines); $Start++) if ($Lines[$Start] === '[OrderNo]' && $Lines[$Start + 1] === $OrderNumber) break;
    if ($Start + 1 >= count($Lines)) return "Order not found: $OrderNumber";
    if ($Command === 'MarkOrderAsProcessed') {
        if ($Lines[$Start + 2] !== '[Processed]') array_splice($Lines, $Start + 2, 0, '[Processed]');
    } elseif ($Command === 'MarkOrderAsUnProcessed') {
        while ($Lines[$Start + 2] === '[Processed]') array_splice($Lines, $Start + 2, 1);
    } else {
        $End = array_search('[EndOrder]', array_slice($Lines, $Start));
        array_splice($Lines, $Start, $End === false ? count($Lines) : $End + 1);
    }
    file_put_contents($FileName, implode($NewLine, $Lines));
    return 'OK';
}

function SynchronizePreview($Keys) {
    $LocalDirectories = DecodeMessage($_POST['Directories']);
    $LocalFiles = GetPairs(DecodeMessage($_POST['Files']));
    $StatsDirectories = DecodeMessage($_POST['WebStatsDirectories']);
    $StatsFiles = GetPairs(DecodeMessage($_POST['WebStatsFiles']));
    $Directories = array(); $Files = array();
    ListFiles('', $Directories, $Files);
    $Result = array_fill_keys($Keys, array());
    foreach ($LocalDirectories as $Name) if (!in_array($Name, $Directories, true)) $Result['Directories to add'][] = $Name;
    foreach ($Directories as $Name) {
        if (strpos($Name, 'WebStats/') === 0) { if (!in_array(substr($Name, 9), $StatsDirectories, true)) $Result['Local WebStats directories to add'][] = substr($Name, 9); }
        elseif (!IsSiteFile($Name) && !in_array($Name, $LocalDirectories, true)) $Result['Directories to remove'][] = $Name;
    }
    foreach ($LocalFiles as $Name => $MD5) {
        if (!isset($Files[$Name])) $Result['Files to add'][] = $Name;
        elseif ($Files[$Name] !== $MD5 && !IsSiteFile($Name)) $Result['Files to modify'][] = $Name;
    }
    foreach ($Files as $Name => $MD5) {
        if (strpos($Name, 'WebStats/') === 0 && strpos($Name, '/', 9) !== false) {
            $Name = substr($Name, 9);
            if (!isset($StatsFiles[$Name])) $Result['Local WebStats files to add'][] = $Name;
            elseif ($StatsFiles[$Name] !== $MD5) $Result['Local WebStats files to modify'][] = $Name;
        } elseif (!IsSiteFile($Name) && !isset($LocalFiles[$Name])) $Result['Files to remove'][] = $Name;
    }
    $Answer = array();
    foreach ($Keys as $Key) {
        sort($Result[$Key], SORT_STRING);
        if ($Key === 'Directories to remove') $Result[$Key] = array_reverse($Result[$Key]);
        $Answer[] = $Key; $Answer[] = EncodeMessage($Result[$Key]);
    }
    return EncodeMessage($Answer);
}

if ($Password === '' || !isset($_POST['Password']) || $_POST['Password'] !== $Password) Fail(403, 'Wrong password.');
$FileName = isset($_POST['FileName']) ? $_POST['FileName'] : '';
switch ($_POST['Command']) {
    case 'DownloadFile': if (!is_file($FileName)) Fail(404, "File not found: $FileName"); readfile($FileName); break;
    case 'MarkOrderAsProcessed': case 'MarkOrderAsUnProcessed': case 'RemoveWebOrder': echo ChangeOrder($_POST['Command'], $_POST['OrderNumber']); break;
    case 'SynchronizePreview': echo SynchronizePreview($Keys); break;
    case 'UploadFile': file_put_contents($FileName, base64_decode($_POST['Data'])); echo 'OK'; break;
    case 'RemoveFile': unlink($FileName); echo 'OK'; break;
    case 'CreateDirectory': mkdir($FileName); echo 'OK'; break;
    case 'RemoveDirectory': rmdir($FileName); echo 'OK'; break;
    default: Fail(400, 'Unknown command: ' . $_POST['Command']);
}
