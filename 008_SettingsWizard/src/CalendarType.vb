''' <summary>
''' The calendar the server shows dates in; the database stores its number.
''' </summary>
Public Enum CalendarType As Integer
    Gregorian = 0
    Hijri = 1
End Enum
