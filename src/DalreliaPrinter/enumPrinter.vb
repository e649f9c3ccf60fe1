' Page size, orientation and print quality codes: sizes A1 to E2 run 1 to 10, User is 256, and
' quality levels are negative.
Namespace DalreliaPrinter
    Public Enum ePageSize As Integer
        A1 = &H1
        A2 = &H2
        B1 = &H3
        B2 = &H4
        C1 = &H5
        C2 = &H6
        D1 = &H7
        D2 = &H8
        E1 = &H9
        E2 = &HA

        User = 256
    End Enum
    Public Enum ePageOrientation As Integer
        Portrait
        Landscape
    End Enum
    Public Enum ePrintQuality As Integer
        Draft = -1
        Low = -2
        Medium = -3
        High = -4
    End Enum
End Namespace
