' Holds the register bookkeeping for a UserControl that implements ModuleFilter.IInterface. Each
' register block has an inclusive address range given as a pair of Object fields. Each block also
' has parallel arrays indexed by address minus the block's start. Most blocks keep Written,
' Received and Announced UShort arrays plus a Boolean ReadFlags array, while the IP block keeps
' Unused and Pending instead of Written and ReadFlags. Every field is initialized before the
' constructor body runs, so the setup routine it calls already finds the tables, lists and arrays
' allocated.
Imports InterfacesAndClasses2
Imports InterfacesAndClasses
Imports Rappo
Imports InterfacesAndClasses.IMemory

Partial Public Class RenleVexTS_Interface
    Inherits UserControl
    Implements ModuleFilter.IInterface

    ''' <summary>
    ''' Three hashtables, created empty for each instance.
    ''' </summary>
    Private ebrTkBQM7h As Hashtable = New Hashtable()
    Private kS1TM2aXbi As Hashtable = New Hashtable()
    Private XwVnqLbH00 As Hashtable = New Hashtable()

    ''' <summary>
    ''' The bounds are typed Object, so End minus Start is late-bound arithmetic and the array
    ''' declarations depend on Option Strict Off.
    ''' </summary>
    Private IPStart As Object = 257
    Private IPEnd As Object = 369
    ''' <summary>
    ''' A Visual Basic array declaration gives the upper bound, not the length, so each array has
    ''' End minus Start plus one slots. For example, 369 minus 257 gives an upper bound of 112 and
    ''' 113 slots: address 257 is index 0 and address 369 is index 112.
    ''' </summary>
    Private IPReceived(IPEnd - IPStart) As UShort
    Private IPAnnounced(IPEnd - IPStart) As UShort
    Private IPUnused(IPEnd - IPStart) As UShort
    Private IPPending(IPEnd - IPStart) As Boolean

    ''' <summary>
    ''' OR shares start 257 with IP and IR, so index n means address 257 plus n in all three blocks.
    ''' OR's arrays have 240 slots, against 113 for IP and 600 for IR.
    ''' </summary>
    Private ORStart As Object = 257
    Private OREnd As Object = 496
    Private ORWritten(OREnd - ORStart) As UShort
    Private ORReceived(OREnd - ORStart) As UShort
    Private ORAnnounced(OREnd - ORStart) As UShort
    Private ORReadFlags(OREnd - ORStart) As Boolean

    ''' <summary>
    ''' 513 through 624 gives 112 slots.
    ''' </summary>
    Private TRStart As Object = 513
    Private TREnd As Object = 624
    Private TRWritten(TREnd - TRStart) As UShort
    Private TRReceived(TREnd - TRStart) As UShort
    Private TRAnnounced(TREnd - TRStart) As UShort
    Private TRReadFlags(TREnd - TRStart) As Boolean

    ''' <summary>
    ''' The GR blocks are not declared in address order, and each sizes its arrays only from its own
    ''' pair; 6557 through 6676 gives 120 slots.
    ''' </summary>
    Private GRStart As Object = 6557
    Private GREnd As Object = 6676
    Private GRWritten(GREnd - GRStart) As UShort
    Private GRReceived(GREnd - GRStart) As UShort
    Private GRAnnounced(GREnd - GRStart) As UShort
    Private GRReadFlags(GREnd - GRStart) As Boolean

    ''' <summary>
    ''' 4225 through 4265 gives 41 slots.
    ''' </summary>
    Private GR2Start As Object = 4225
    Private GR2End As Object = 4265
    Private GR2Written(GR2End - GR2Start) As UShort
    Private GR2Received(GR2End - GR2Start) As UShort
    Private GR2Announced(GR2End - GR2Start) As UShort
    Private GR2ReadFlags(GR2End - GR2Start) As Boolean

    Private GR3Start As Object = 6701
    Private GR3End As Object = 6890
    Private GR3Written(GR3End - GR3Start) As UShort
    Private GR3Received(GR3End - GR3Start) As UShort
    Private GR3Announced(GR3End - GR3Start) As UShort
    Private GR3ReadFlags(GR3End - GR3Start) As Boolean

    ''' <summary>
    ''' 769 through 780 gives 12 slots.
    ''' </summary>
    Private GR4Start As Object = 769
    Private GR4End As Object = 780
    Private GR4Written(GR4End - GR4Start) As UShort
    Private GR4Received(GR4End - GR4Start) As UShort
    Private GR4Announced(GR4End - GR4Start) As UShort
    Private GR4ReadFlags(GR4End - GR4Start) As Boolean

    ''' <summary>
    ''' GR5 starts at 6891, one past GR3End at 6890, so the GR3 and GR5 ranges adjoin without
    ''' overlapping. Together they cover 6701 through 6899.
    ''' </summary>
    Private GR5Start As Object = 6891
    Private GR5End As Object = 6899
    Private GR5Written(GR5End - GR5Start) As UShort
    Private GR5Received(GR5End - GR5Start) As UShort
    Private GR5Announced(GR5End - GR5Start) As UShort
    Private GR5ReadFlags(GR5End - GR5Start) As Boolean

    Private GR6Start As Object = 5120
    Private GR6End As Object = 5200
    Private GR6Written(GR6End - GR6Start) As UShort
    Private GR6Received(GR6End - GR6Start) As UShort
    Private GR6Announced(GR6End - GR6Start) As UShort
    Private GR6ReadFlags(GR6End - GR6Start) As Boolean

    ''' <summary>
    ''' The IR range, 257 through 856, contains the whole IP, OR, TR and GR4 ranges.
    ''' </summary>
    Private IRStart As Object = 257
    Private IREnd As Object = 856
    Private IRWritten(IREnd - IRStart) As UShort
    Private IRReceived(IREnd - IRStart) As UShort
    Private IRAnnounced(IREnd - IRStart) As UShort
    Private IRReadFlags(IREnd - IRStart) As Boolean

    ''' <summary>
    ''' Both lists are created empty; only the first is public.
    ''' </summary>
    Public OFfLutDH7I As New ArrayList
    Private D4nLpYoQXY As New ArrayList

    ''' <summary>
    ''' Each integer literal is implicitly converted to its decimal text, so the array holds strings
    ''' rather than numbers. It is public and its elements can be replaced by any caller.
    ''' </summary>
    Public jM8LV4cgUb As String() = New String() {0, 21339, 42678, 62957, 7990, 19565, 47488,
60123, 15980, 27959, 39130, 52097, 8538, 29185, 34796, 54455, 31960, 12163, 55918, 35125, 25582,
12469, 50520, 38403, 17076, 4591, 58370, 46937, 23938, 3801, 64308, 43119, 44011, 63664, 3421,
24070, 46301, 59270, 4715, 16688, 38279, 50908, 13105, 24682, 35505, 55786, 11271, 32604, 55091,
33896, 29061, 8926, 51205, 39774, 28339, 15848, 59743, 47620, 20457, 7346, 63081, 42290, 20703,
900, 1420, 22231, 41786, 61537, 6842, 18913, 48140, 61271, 15328, 26811, 40278, 52749, 9430,
30605, 33376, 53563, 31060, 10767, 57314, 36025, 26210, 13625, 49364, 37775, 18232, 5219, 57742,
45781, 22542, 2901, 65208, 44515, 44647, 64828, 2257, 23434, 45393, 57866, 6119, 17596, 36875,
50000, 14013, 26086, 36669, 56422, 10635, 31440, 53951, 33252, 29705, 10066, 52617, 40658, 27455,
14436, 60627, 49032, 19045, 6462, 62437, 41150, 21843, 1544, 22851, 2584, 65525, 44206, 18037,
5422, 57539, 45976, 26415, 13428, 49561, 37570, 30745, 11074, 57007, 36340, 9627, 30400, 33581,
53366, 15021, 27126, 39963, 53056, 7159, 18604, 48449, 60954, 1217, 22426, 41591, 61740, 62120,
41459, 21534, 1861, 60830, 48837, 19240, 6259, 52420, 40863, 27250, 14633, 54258, 32937, 30020,
9759, 36464, 56619, 10438, 31645, 37190, 49693, 14320, 25771, 45084, 58183, 5802, 17905, 44842,
64625, 2460, 23239, 23759, 3988, 64121, 43298, 17401, 4258, 58703, 46612, 25251, 12792, 50197,
38734, 32149, 11982, 56099, 34936, 8215, 29516, 34465, 54778, 16161, 27770, 39319, 51916, 7803,
19744, 47309, 60310, 333, 21014, 43003, 62624, 63268, 42111, 20882, 713, 59410, 47945, 20132,
7679, 51528, 39443, 28670, 15525, 54910, 34085, 28872, 9107, 35836, 55463, 11594, 32273, 38090,
51089, 12924, 24871, 46480, 59083, 4902, 16509, 43686, 63997, 3088, 24395}

    Public Sub New()
        InitializeControlsAndTables()
    End Sub

End Class
