''' <summary>
''' Offers weather and altimetry conversions as read-only parameterized properties, each delegating
''' to a private function. The setters are empty, so assignments are ignored.
''' </summary>
Public Class clsMeteo

    ''' <summary>
    ''' As the default property, an instance can be read as obj(alt, pressInch) to get pressure
    ''' altitude in feet.
    ''' </summary>
    Default Public Property PressAltitude(ByVal Alt As Integer, ByVal PressInch As Double) As Integer
        Get
            Return PressAlt(Alt, PressInch)
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property


    Public Property Inch(Hpa As Integer) As Double
        Get
            Return HpaToInch(Hpa)
        End Get
        Set(value As Double)

        End Set
    End Property

    Public Property Hpa(Inch As Double) As Double
        Get
            Return InchToHpa(Inch)
        End Get
        Set(value As Double)

        End Set
    End Property

    Public Property CtoF(DegC As Double) As Object
        Get
            Return DegCtoDegF(DegC)
        End Get
        Set(value As Object)

        End Set
    End Property

    Public Property FtoC(DegF As Double) As Object
        Get
            Return DegFtoDegC(DegF)
        End Get
        Set(value As Object)

        End Set
    End Property


    Public Property IsaDev(Elv As Integer, TempC As Double) As Object
        Get
            Return GetISADev(Elv, TempC)
        End Get
        Set(value As Object)

        End Set
    End Property


    Private Function PressAlt(Alt As Integer, PressInch As Double) As Integer
        Dim Local_PressAlt As Integer
        Dim PinchDev As Integer

        ' About 1000 ft per inch below 29.92 inHg are added (subtracted above it). Example: 30.12
        ' inHg gives -200, so 1000 ft becomes 800.
        PinchDev = (29.92 - PressInch) * 1000
        ' The sum is rounded to a whole number of feet because both variables are Integer.
        Local_PressAlt = Alt + PinchDev

        Return Local_PressAlt

    End Function

    Private Function HpaToInch(Hpa As Integer) As Double
        Dim Local_Inch As Double

        ' The result is clamped to 27–31 inHg. For example, 1013 hPa gives about 29.91.
        Local_Inch = 0.02953 * Hpa
        If Local_Inch < 27.0 Then Local_Inch = 27.0
        If Local_Inch > 31.0 Then Local_Inch = 31.0

        Local_Inch = Local_Inch

        Return Local_Inch

    End Function

    Private Function InchToHpa(Inch As Double) As Double
        Dim Local_Hpa As Double

        ' The result is clamped to 914–1050 hPa. For example, 29.92 inHg gives about 1013.2.
        Local_Hpa = 33.8639 * Inch
        If Local_Hpa < 914.0 Then Local_Hpa = 914.0
        If Local_Hpa > 1050.0 Then Local_Hpa = 1050.0

        Local_Hpa = Local_Hpa

        Return Local_Hpa

    End Function

    Private Function DegCtoDegF(DegC As Double) As Double
        Dim Local_DegF As Double

        Local_DegF = DegC * 1.8 + 32.0
        Return Local_DegF

    End Function

    Private Function DegFtoDegC(DegF As Double) As Double
        Dim Local_DegC As Double

        ' In VB, 5 / 9 is floating division, so the factor is not truncated to 0.
        Local_DegC = (DegF - 32) * (5 / 9)
        Return Local_DegC

    End Function

    Private Function GetISADev(Elv As Integer, TempC As Double) As Integer
        Dim Local_Deviation As Integer
        Dim Local_ISAtemp As Double

        ' ISA falls 2 °C per 1000 ft from 15 °C at sea level. At 5000 ft ISA is 5 °C, so 10 °C
        ' gives a deviation of +5, rounded to an Integer.
        Local_ISAtemp = 15.0 - (Elv / 1000 * 2)
        Local_Deviation = TempC - Local_ISAtemp

        Return Local_Deviation

    End Function

End Class
