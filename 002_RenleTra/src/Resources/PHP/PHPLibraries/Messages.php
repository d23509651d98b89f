<?php
// The programs' list encoding (General.EncodeMessage): each item as "[" length "]" item.
function EncodeMessage($Values) {
    $Message = '';
    foreach ($Values as $Value) $Message .= '[' . strlen($Value) . ']' . $Value;
    return $Message;
}

function DecodeMessage($Message) {
    $Values = array();
    $Position = 0;
    while ($Position < strlen($Message)) {
        $End = strpos($Message, ']', $Position);
        $Length = intval(substr($Message, $Position + 1, $End - $Position - 1));
        $Values[] = (string)substr($Message, $End + 1, $Length);
        $Position = $End + 1 + $Length;
    }
    return $Values;
}

// Items alternate between a name and its value.
function GetPairs($Values) {
    $Pairs = array();
    for ($k = 0; $k + 1 < count($Values); $k += 2) $Pairs[$Values[$k]] = $Values[$k + 1];
    return $Pairs;
}
