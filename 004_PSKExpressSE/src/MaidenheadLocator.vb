''' <summary>
''' Maidenhead grid locators: a locator to and from latitude/longitude, and the great-circle
''' distance (km) and bearing (degrees) between two locators. A locator of 2, 4 or 6 characters
''' stands for the centre of its square.
''' </summary>
Public Class MaidenheadLocator

    ''' <summary>
    ''' Holds degrees, with latitude positive north and longitude positive east; Long needs brackets
    ''' because it is a keyword.
    ''' </summary>
    Public Class LatLong
        Public Lat As Double
        Public [Long] As Double
    End Class

    Private Const EarthRadiusKm As Double = 6371.0

    ''' <summary>
    ''' The input is shifted to non-negative ranges and clamped just under 360 and 180, so the top
    ''' edge stays in field R and subsquare x; for example, lat 0 and lon 0 give x=180 and y=90,
    ''' which makes "JJ00aa". The subsquare letters are lower case.
    ''' </summary>
    Public Shared Function LatLongToLocator(ByVal lat As Double, ByVal lon As Double) As String
        Dim x As Double = Math.Min(Math.Max(lon + 180, 0), 359.999999)
        Dim y As Double = Math.Min(Math.Max(lat + 90, 0), 179.999999)
        Dim loc As String = ""
        loc &= ChrW(AscW("A"c) + CInt(Math.Floor(x / 20)))
        loc &= ChrW(AscW("A"c) + CInt(Math.Floor(y / 10)))
        loc &= ChrW(AscW("0"c) + CInt(Math.Floor((x Mod 20) / 2)))
        loc &= ChrW(AscW("0"c) + CInt(Math.Floor(y Mod 10)))
        loc &= ChrW(AscW("a"c) + CInt(Math.Floor((x Mod 2) * 12)))
        loc &= ChrW(AscW("a"c) + CInt(Math.Floor((y Mod 1) * 24)))
        Return loc
    End Function

    ''' <summary>
    ''' Only the first two characters must be valid. A bad square or subsquare pair makes the result
    ''' fall back to the coarser square instead of throwing. For example, "JJ00AA" gives a centre of
    ''' about lat 0.0208 and lon 0.0417.
    ''' </summary>
    Public Shared Function LocatorToLatLong(ByVal locator As String) As LatLong
        Dim g As String = If(locator, "").Trim.ToUpper
        If g.Length < 2 OrElse g(0) < "A"c OrElse g(0) > "R"c OrElse g(1) < "A"c OrElse g(1) > "R"c Then
            Throw New ArgumentException("Not a grid locator: " & locator)
        End If
        Dim lon As Double = (AscW(g(0)) - AscW("A"c)) * 20 - 180
        Dim lat As Double = (AscW(g(1)) - AscW("A"c)) * 10 - 90
        Dim w As Double = 20, h As Double = 10
        If g.Length >= 4 AndAlso Char.IsDigit(g(2)) AndAlso Char.IsDigit(g(3)) Then
            lon += (AscW(g(2)) - AscW("0"c)) * 2
            lat += AscW(g(3)) - AscW("0"c)
            w = 2 : h = 1
            If g.Length >= 6 AndAlso g(4) >= "A"c AndAlso g(4) <= "X"c AndAlso g(5) >= "A"c AndAlso g(5) <= "X"c Then
                lon += (AscW(g(4)) - AscW("A"c)) * (2 / 24)
                lat += (AscW(g(5)) - AscW("A"c)) * (1 / 24)
                w = 2 / 24 : h = 1 / 24
            End If
        End If
        ' Half the last square's width and height moves the corner to the centre.
        Return New LatLong With {.Lat = lat + h / 2, .Long = lon + w / 2}
    End Function

    ''' <summary>
    ''' Uses the haversine formula on a sphere. A bad locator passes on the ArgumentException from
    ''' LocatorToLatLong.
    ''' </summary>
    Public Shared Function Distance(ByVal locator1 As String, ByVal locator2 As String) As Double
        Dim p1 As LatLong = LocatorToLatLong(locator1)
        Dim p2 As LatLong = LocatorToLatLong(locator2)
        Dim lat1 As Double = Rad(p1.Lat), lat2 As Double = Rad(p2.Lat)
        Dim dLat As Double = lat2 - lat1, dLon As Double = Rad(p2.Long - p1.Long)
        Dim a As Double = Math.Sin(dLat / 2) ^ 2 + Math.Cos(lat1) * Math.Cos(lat2) * Math.Sin(dLon / 2) ^ 2
        Return 2 * EarthRadiusKm * Math.Atan2(Math.Sqrt(a), Math.Sqrt(1 - a))
    End Function

    ''' <summary>
    ''' Gives the initial bearing from locator1 to locator2. Adding 360 and taking Mod 360 keeps it
    ''' in 0 up to 360; for example, -90 becomes 270.
    ''' </summary>
    Public Shared Function Azimuth(ByVal locator1 As String, ByVal locator2 As String) As Double
        Dim p1 As LatLong = LocatorToLatLong(locator1)
        Dim p2 As LatLong = LocatorToLatLong(locator2)
        Dim lat1 As Double = Rad(p1.Lat), lat2 As Double = Rad(p2.Lat)
        Dim dLon As Double = Rad(p2.Long - p1.Long)
        Dim y As Double = Math.Sin(dLon) * Math.Cos(lat2)
        Dim x As Double = Math.Cos(lat1) * Math.Sin(lat2) - Math.Sin(lat1) * Math.Cos(lat2) * Math.Cos(dLon)
        Return (Math.Atan2(y, x) * 180 / Math.PI + 360) Mod 360
    End Function

    Private Shared Function Rad(ByVal deg As Double) As Double
        Return deg * Math.PI / 180
    End Function
End Class
