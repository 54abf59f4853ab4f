' Holds one colour in three parallel forms and keeps them in step: RGB bytes, a 0–240 integer
' scale for hue, saturation and brightness, and a native scale with hue in degrees and saturation
' and brightness as 0–1 fractions. Setting Color re-derives every form from the colour itself.
' Setting any single component rebuilds the colour through ModGen.ColorFromHSB, passing True with
' native-scale arguments and False with 0–240 ones, then copies the new RGB bytes back. A
' component setter updates only its own pair of scales, so the other cached fields keep their
' values and later rebuilds start from them. Every setter ends by raising ColorChange.
Option Strict Off
Option Explicit On

Public Class ClColor
    Private m_Color As Color
    Private m_Red As Integer
    Private m_Green As Integer
    Private m_Blue As Integer
    ''' <summary>
    ''' 0–240 copies of hue, saturation and brightness; the Hue, Saturation and Brightness setters
    ''' rebuild the colour from these three.
    ''' </summary>
    Private m_Hue As Integer
    Private m_Saturation As Integer
    Private m_Brightness As Integer
    ''' <summary>
    ''' Native scale: hue from 0 to 360 degrees, saturation and brightness as fractions; the NET
    ''' setters rebuild the colour from these three.
    ''' </summary>
    Private m_NETHue As Decimal
    Private m_NETSaturation As Decimal
    Private m_NETBrightness As Decimal
    Public Event ColorChange()
    Public Property Color() As Color
        Get
            Color = m_Color
        End Get
        Set(ByVal Value As Color)
            m_Color = Value
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            ' E.g. a hue of 180 degrees gives 180 / 360 * 240 = 120; CInt rounds to the nearest
            ' whole number, with halves going to even.
            m_Hue = CInt(CDec(m_Color.GetHue) / 360 * 240)
            m_Saturation = CInt(CDec(m_Color.GetSaturation) * 240)
            m_Brightness = CInt(CDec(m_Color.GetBrightness) * 240)
            m_NETHue = m_Color.GetHue
            m_NETSaturation = m_Color.GetSaturation
            m_NETBrightness = m_Color.GetBrightness
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property Red() As Integer
        Get
            Red = m_Red
        End Get
        Set(ByVal Value As Integer)
            m_Red = Value
            ' Assigning through the Color property rather than the field re-derives both HSB
            ' scales from the new bytes; FromArgb throws if a channel is outside 0–255.
            Color = System.Drawing.Color.FromArgb(m_Red, m_Green, m_Blue)
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property Green() As Integer
        Get
            Green = m_Green
        End Get
        Set(ByVal Value As Integer)
            m_Green = Value
            Color = System.Drawing.Color.FromArgb(m_Red, m_Green, m_Blue)
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property Blue() As Integer
        Get
            Blue = m_Blue
        End Get
        Set(ByVal Value As Integer)
            m_Blue = Value
            Color = System.Drawing.Color.FromArgb(m_Red, m_Green, m_Blue)
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property Hue() As Integer
        Get
            Hue = m_Hue
        End Get
        Set(ByVal Value As Integer)
            m_Hue = Value
            ' Only the native hue follows, from the value set, so a grey keeps the hue chosen. The
            ' native saturation and brightness keep their earlier values, and the 0–240 saturation
            ' and brightness stay as set rather than re-derived.
            m_Color = ModGen.ColorFromHSB(m_Hue, m_Saturation, m_Brightness, False)
            m_NETHue = CDec(m_Hue) / 240 * 360
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property Saturation() As Integer
        Get
            Saturation = m_Saturation
        End Get
        Set(ByVal Value As Integer)
            m_Saturation = Value
            m_Color = ModGen.ColorFromHSB(m_Hue, m_Saturation, m_Brightness, False)
            ' E.g. a saturation of 120 gives 120 / 240 = 0.5.
            m_NETSaturation = CDec(m_Saturation) / 240
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property Brightness() As Integer
        Get
            Brightness = m_Brightness
        End Get
        Set(ByVal Value As Integer)
            m_Brightness = Value
            m_Color = ModGen.ColorFromHSB(m_Hue, m_Saturation, m_Brightness, False)
            ' Native brightness is read back from the built colour rather than scaled from the
            ' value set, so it is whatever GetBrightness reports for those bytes.
            m_NETBrightness = m_Color.GetBrightness
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property NETSaturation() As Decimal
        Get
            NETSaturation = m_NETSaturation
        End Get
        Set(ByVal Value As Decimal)
            m_NETSaturation = Value
            ' Builds from all three native fields, so they must already describe the current
            ' colour. Only the 0–240 saturation follows, from the value set, e.g. 0.5 gives 120.
            m_Color = ModGen.ColorFromHSB(CSng(m_NETHue), CSng(m_NETSaturation), CSng(m_NETBrightness), True)
            m_Saturation = CInt(m_NETSaturation * 240)
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property NETHue() As Decimal
        Get
            NETHue = m_NETHue
        End Get
        Set(ByVal Value As Decimal)
            m_NETHue = Value
            m_Color = ModGen.ColorFromHSB(CSng(m_NETHue), CSng(m_NETSaturation), CSng(m_NETBrightness), True)
            ' E.g. 90 degrees gives 90 / 360 * 240 = 60.
            m_Hue = CInt(m_NETHue / 360 * 240)
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
    Public Property NETBrightness() As Decimal
        Get
            NETBrightness = m_NETBrightness
        End Get
        Set(ByVal Value As Decimal)
            m_NETBrightness = Value
            m_Color = ModGen.ColorFromHSB(CSng(m_NETHue), CSng(m_NETSaturation), CSng(m_NETBrightness), True)
            ' As in Brightness, the 0–240 value is re-read from the built colour rather than
            ' scaled from the value set.
            m_Brightness = CInt(CDec(m_Color.GetBrightness) * 240)
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
    ''' <summary>
    ''' The optional argument picks the scale of Value's HR, SG and BB: False reads all three as
    ''' 0–240, while True reads HR as degrees and SG and BB as fractions.
    ''' </summary>
    Public WriteOnly Property SetHSB(Optional ByVal UseNETHSB As Boolean = False) As HSBorRGB
        Set(ByVal Value As HSBorRGB)
            ' IIf evaluates both branches before choosing, so both conversions run. E.g. with the
            ' flag True, an HR of 180 gives 120 here; with it False, an HR of 120 gives 180
            ' degrees for the native hue below.
            m_Hue = CInt(IIf(UseNETHSB, CDec(Value.HR / 360) * 240, Value.HR))
            m_Saturation = CInt(IIf(UseNETHSB, CDec(Value.SG * 240), Value.SG))
            m_Brightness = CInt(IIf(UseNETHSB, CDec(Value.BB * 240), Value.BB))
            m_NETHue = CDec(IIf(UseNETHSB, Value.HR, CDec(Value.HR / 240) * 360))
            m_NETSaturation = CDec(IIf(UseNETHSB, Value.SG, CDec(Value.SG / 240)))
            m_NETBrightness = CDec(IIf(UseNETHSB, Value.BB, CDec(Value.BB / 240)))
            ' The raw values go through with the caller's flag, the same pairing the other setters
            ' use: True with native values, False with 0–240 values.
            m_Color = ModGen.ColorFromHSB(CSng(Value.HR), CSng(Value.SG), CSng(Value.BB), UseNETHSB)
            m_Red = m_Color.R
            m_Green = m_Color.G
            m_Blue = m_Color.B
            RaiseEvent ColorChange()
        End Set
    End Property
End Class
