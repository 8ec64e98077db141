''' <summary>
''' Holds 128 Integer values as separately named fields, tabledata1 through tabledata128, in one
''' 512-byte value type. Nothing here computes or checks anything: the structure is a fixed
''' container whose fields default to 0. Assigning it, or passing it ByVal, copies all 128 values.
''' It matches table128_58 field for field but is a separate type, so moving data between the two
''' means copying each field.
''' </summary>
Public Structure table128_54

    ''' <summary>
    ''' This is the first slot, at offset 0 under the default sequential layout; in general,
    ''' tabledata n begins at byte 4 × (n − 1).
    ''' </summary>
    Public tabledata1 As Integer
    Public tabledata2 As Integer
    Public tabledata3 As Integer
    Public tabledata4 As Integer
    Public tabledata5 As Integer
    Public tabledata6 As Integer
    Public tabledata7 As Integer
    Public tabledata8 As Integer
    Public tabledata9 As Integer
    Public tabledata10 As Integer
    Public tabledata11 As Integer
    Public tabledata12 As Integer
    Public tabledata13 As Integer
    Public tabledata14 As Integer
    Public tabledata15 As Integer
    Public tabledata16 As Integer
    Public tabledata17 As Integer
    Public tabledata18 As Integer
    Public tabledata19 As Integer
    Public tabledata20 As Integer
    Public tabledata21 As Integer
    Public tabledata22 As Integer
    Public tabledata23 As Integer
    Public tabledata24 As Integer
    Public tabledata25 As Integer
    Public tabledata26 As Integer
    Public tabledata27 As Integer
    Public tabledata28 As Integer
    Public tabledata29 As Integer
    Public tabledata30 As Integer
    Public tabledata31 As Integer
    Public tabledata32 As Integer
    Public tabledata33 As Integer
    ''' <summary>
    ''' Applying that rule, tabledata34 starts at 4 × 33 = 132 and ends at byte 135.
    ''' </summary>
    Public tabledata34 As Integer
    Public tabledata35 As Integer
    Public tabledata36 As Integer
    Public tabledata37 As Integer
    Public tabledata38 As Integer
    Public tabledata39 As Integer
    Public tabledata40 As Integer
    Public tabledata41 As Integer
    Public tabledata42 As Integer
    Public tabledata43 As Integer
    Public tabledata44 As Integer
    Public tabledata45 As Integer
    Public tabledata46 As Integer
    Public tabledata47 As Integer
    Public tabledata48 As Integer
    Public tabledata49 As Integer
    Public tabledata50 As Integer
    Public tabledata51 As Integer
    Public tabledata52 As Integer
    Public tabledata53 As Integer
    Public tabledata54 As Integer
    Public tabledata55 As Integer
    Public tabledata56 As Integer
    Public tabledata57 As Integer
    Public tabledata58 As Integer
    Public tabledata59 As Integer
    Public tabledata60 As Integer
    Public tabledata61 As Integer
    Public tabledata62 As Integer
    Public tabledata63 As Integer
    ''' <summary>
    ''' tabledata64 ends the first half of the table at bytes 252 to 255, and tabledata65 starts the
    ''' second half at byte 256.
    ''' </summary>
    Public tabledata64 As Integer
    Public tabledata65 As Integer
    Public tabledata66 As Integer
    Public tabledata67 As Integer
    Public tabledata68 As Integer
    Public tabledata69 As Integer
    Public tabledata70 As Integer
    Public tabledata71 As Integer
    Public tabledata72 As Integer
    Public tabledata73 As Integer
    Public tabledata74 As Integer
    Public tabledata75 As Integer
    Public tabledata76 As Integer
    Public tabledata77 As Integer
    Public tabledata78 As Integer
    Public tabledata79 As Integer
    Public tabledata80 As Integer
    Public tabledata81 As Integer
    Public tabledata82 As Integer
    Public tabledata83 As Integer
    Public tabledata84 As Integer
    Public tabledata85 As Integer
    Public tabledata86 As Integer
    Public tabledata87 As Integer
    Public tabledata88 As Integer
    Public tabledata89 As Integer
    Public tabledata90 As Integer
    Public tabledata91 As Integer
    Public tabledata92 As Integer
    Public tabledata93 As Integer
    Public tabledata94 As Integer
    Public tabledata95 As Integer
    Public tabledata96 As Integer
    Public tabledata97 As Integer
    Public tabledata98 As Integer
    ''' <summary>
    ''' There is no indexer, so a caller holding a slot number such as 99 must map it to this field
    ''' by name.
    ''' </summary>
    Public tabledata99 As Integer
    Public tabledata100 As Integer
    Public tabledata101 As Integer
    Public tabledata102 As Integer
    Public tabledata103 As Integer
    Public tabledata104 As Integer
    Public tabledata105 As Integer
    Public tabledata106 As Integer
    Public tabledata107 As Integer
    Public tabledata108 As Integer
    Public tabledata109 As Integer
    Public tabledata110 As Integer
    Public tabledata111 As Integer
    Public tabledata112 As Integer
    Public tabledata113 As Integer
    Public tabledata114 As Integer
    Public tabledata115 As Integer
    Public tabledata116 As Integer
    Public tabledata117 As Integer
    Public tabledata118 As Integer
    Public tabledata119 As Integer
    Public tabledata120 As Integer
    Public tabledata121 As Integer
    Public tabledata122 As Integer
    Public tabledata123 As Integer
    Public tabledata124 As Integer
    Public tabledata125 As Integer
    Public tabledata126 As Integer
    Public tabledata127 As Integer
    ''' <summary>
    ''' This is the last slot, at bytes 508 to 511, which makes the total 128 × 4 = 512 bytes; each
    ''' slot takes any Integer from -2147483648 to 2147483647 unchecked.
    ''' </summary>
    Public tabledata128 As Integer

End Structure
