' Declares shared enumerations that pick report cell formats, sort keys, chart type, label
' placement, grouping fields, value display, orientation and message box icons and buttons. It
' also declares a LocatedItem that adds a Point to an ItemBase. Crc32Utilities nests a private
' table-driven CRC32 built on HashAlgorithm. Its running value starts with all bits set, and
' HashCore folds each byte in through a lookup table. HashFinal or CurrentHash then complement
' that value and return its four bytes in reversed BitConverter order. The running value carries
' over between calls until ResetHash runs, either directly or through Initialize.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.ComponentModel


''' <summary>
''' Controls the text and number formating in reports
''' </summary>
''' <remarks></remarks>
Public Enum UserReportCellFormat
    textFormat = 0
    dateFormat = 1
    stringFormat = 2
    integerFormat = 3
    currencyFormat = 4
End Enum


Public Enum SortBasis
    ByValue = 0
    ByVolume = 1
End Enum

Public Enum SortOrder2
    AscendingByKey = 0
    DescendingByKey = 1
    AscendingByAmount = 2
    DescendingByAmount = 3
    AscendingByVolume = 4
    DescendingByVolume = 5
End Enum

Public Enum Placement
    HorizontalLeft = 0
    HorizontalRight = 1
    VerticalTop = 2
    VerticalBottom = 3
End Enum

''' <summary>
''' The category used to group data in the inventory report
''' </summary>
Public Enum ReportField
    [Category] = 0
    Owner = 1
    Location = 2
    Condition = 3
    Heir = 4
End Enum

Public Enum ValueDisplayMode
    ''' <summary>
    ''' Numbering starts at 1, so a variable left at its default of 0 matches none of the named
    ''' modes.
    ''' </summary>
    ValuePercent = 1
    ValueTotal = 2
End Enum

Public Enum Orientation
    ''' <summary>
    ''' Numbering starts at 1, so a default 0 value is neither Horizontal nor Vertical.
    ''' </summary>
    Horizontal = 1
    Vertical = 2
End Enum

Public Class LocatedItem
    Inherits ItemBase
    ''' <summary>
    ''' Declared Friend, so only code in the same assembly can read or set the position.
    ''' </summary>
    Friend Point As Point
End Class

''' <summary>
''' Determines the chart type
''' </summary>
Public Enum ChartType
    Pie = 0
    Bar = 1
    Line = 2
End Enum

''' <summary>
''' Provides different types of messages based on category
''' </summary>
Public Enum MessageIcon
    Application = 0
    Information = 1
    ErrorCross = 2
    Warning = 3
    Question = 4
    Shield = 5
    ManageData = 6
End Enum

''' <summary>
''' Defines the message box button layout
''' </summary>
Public Enum ButtonSet
    OK_only = 0
    OK_and_Cancel = 1
End Enum

''' <summary>
''' CRC32 algorithm used to control data integrity
''' </summary>
Public Class Crc32Utilities
        
    ''' <summary>
    ''' The checksum uses a per-byte lookup table indexed by a value from 0 to 255. The table
    ''' entries are stored as signed Integers, so entries with the top bit set appear as negative
    ''' numbers.
    ''' </summary>
    Private Class Crc32Algorithm
        Inherits HashAlgorithm

        ' CRC implemented as a System.Security.Cryptography.HashAlgorithm
        Private crcTable() As Integer = _
            {0, 1996959894, -301047508, -1727442502, 124634137, 1886057615, -379345611, _
             -1637575261, 249268274, 2044508324, -522852066, -1747789432, 162941995, 2125561021, _
             -407360249, -1866523247, 498536548, 1789927666, -205950648, -2067906082, 450548861, _
             1843258603, -187386543, -2083289657, 325883990, 1684777152, -43845254, -1973040660, _
             335633487, 1661365465, -99664541, -1928851979, 997073096, 1281953886, -715111964, _
             -1570279054, 1006888145, 1258607687, -770865667, -1526024853, 901097722, 1119000684, _
             -608450090, -1396901568, 853044451, 1172266101, -589951537, -1412350631, 651767980, _
             1373503546, -925412992, -1076862698, 565507253, 1454621731, -809855591, -1195530993, _
             671266974, 1594198024, -972236366, -1324619484, 795835527, 1483230225, -1050600021, _
             -1234817731, 1994146192, 31158534, -1731059524, -271249366, 1907459465, 112637215, _
             -1614814043, -390540237, 2013776290, 251722036, -1777751922, -519137256, 2137656763, _
             141376813, -1855689577, -429695999, 1802195444, 476864866, -2056965928, -228458418, _
             1812370925, 453092731, -2113342271, -183516073, 1706088902, 314042704, -1950435094, _
             -54949764, 1658658271, 366619977, -1932296973, -69972891, 1303535960, 984961486, _
             -1547960204, -725929758, 1256170817, 1037604311, -1529756563, -740887301, 1131014506, _
             879679996, -1385723834, -631195440, 1141124467, 855842277, -1442165665, -586318647, _
             1342533948, 654459306, -1106571248, -921952122, 1466479909, 544179635, -1184443383, _
             -832445281, 1591671054, 702138776, -1328506846, -942167884, 1504918807, 783551873, _
             -1212326853, -1061524307, -306674912, -1698712650, 62317068, 1957810842, -355121351, _
             -1647151185, 81470997, 1943803523, -480048366, -1805370492, 225274430, 2053790376, _
             -468791541, -1828061283, 167816743, 2097651377, -267414716, -2029476910, 503444072, _
             1762050814, -144550051, -2140837941, 426522225, 1852507879, -19653770, -1982649376, _
             282753626, 1742555852, -105259153, -1900089351, 397917763, 1622183637, -690576408, _
             -1580100738, 953729732, 1340076626, -776247311, -1497606297, 1068828381, 1219638859, _
             -670225446, -1358292148, 906185462, 1090812512, -547295293, -1469587627, 829329135, _
             1181335161, -882789492, -1134132454, 628085408, 1382605366, -871598187, -1156888829, _
             570562233, 1426400815, -977650754, -1296233688, 733239954, 1555261956, -1026031705, _
             -1244606671, 752459403, 1541320221, -1687895376, -328994266, 1969922972, 40735498, _
             -1677130071, -351390145, 1913087877, 83908371, -1782625662, -491226604, 2075208622, _
             213261112, -1831694693, -438977011, 2094854071, 198958881, -2032938284, -237706686, _
             1759359992, 534414190, -2118248755, -155638181, 1873836001, 414664567, -2012718362, _
             -15766928, 1711684554, 285281116, -1889165569, -127750551, 1634467795, 376229701, _
             -1609899400, -686959890, 1308918612, 956543938, -1486412191, -799009033, 1231636301, _
             1047427035, -1362007478, -640263460, 1088359270, 936918000, -1447252397, -558129467, _
             1202900863, 817233897, -1111625188, -893730166, 1404277552, 615818150, -1160759803, _
             -841546093, 1423857449, 601450431, -1285129682, -1000256840, 1567103746, 711928724, _
             -1274298825, -1022587231, 1510334235, 755167117}

        ''' <summary>
        ''' Holds the running remainder between HashCore calls. A value of -1 has all 32 bits set.
        ''' The field is complemented only when output is produced, so it never holds the finished
        ''' checksum itself.
        ''' </summary>
        Private crcValue As Integer = -1 ' Common initial value

        Public Overrides Sub Initialize()
            ' Delegates to ResetHash so that the framework reset and a direct reset clear the same
            ' state.
            ResetHash()
        End Sub

        Public Overridable Sub ResetHash()
            crcValue = -1 ' Initialize the CRC value to the Common initial value
        End Sub

        Public Overridable ReadOnly Property CurrentHash() As Byte()
            Get
                ' Not flips every bit, undoing the all-ones start; for example, a running value of
                ' -1 gives 0, so the bytes are 00 00 00 00. BitConverter returns the platform byte
                ' order, and the reverse below puts the most significant byte first on
                ' little-endian machines.
                Dim hashBytes As Byte() = BitConverter.GetBytes(Not crcValue)
                Array.Reverse(hashBytes)
                Return hashBytes
            End Get
        End Property

        Protected Overrides Sub HashCore(ByVal array As Byte(), ByVal ibStart As Integer, ByVal cbSize As Integer)
            For index As Integer = ibStart To cbSize - 1
                ' The low byte of the remainder is XORed with the incoming byte, which always
                ' yields an index from 0 to 255. For example, a remainder of -1 and an input byte
                ' of &H61 give &HFF Xor &H61 = &H9E, which is index 158.
                Dim tableIndex As Integer = (crcValue And &HFF) Xor array(index)
                ' Together with the masks, this emulates an unsigned right shift by 8 on a signed
                ' Integer. Clearing the low byte first makes the division exact, and the final
                ' mask clears the sign bits that division keeps. For example, -1 And &HFFFFFF00 is
                ' -256, and -256 \ 256 is -1. Then -1 And &HFFFFFF is &H00FFFFFF.
                crcValue = (crcValue And &HFFFFFF00) \ 256 And &HFFFFFF
                ' XORing in the table entry for the index completes one byte step of the reflected
                ' CRC.
                crcValue = crcValue Xor crcTable(tableIndex)
            Next
        End Sub

        Protected Overrides Function HashFinal() As Byte()
            ' Performs the same computation as CurrentHash. crcValue is left unchanged, so it must
            ' be reset before the instance hashes new data.
            Dim hashBytes As Byte() = BitConverter.GetBytes(Not crcValue)
            Array.Reverse(hashBytes)
            Return hashBytes
        End Function
    End Class
    
End Class
