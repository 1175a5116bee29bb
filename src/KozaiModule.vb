''' <summary>
''' State shared by the forms: the language, the settings of Parameter.ini, the values that
''' FormKozai's Analysis parses, and the geometry it builds for the programs and the previews.
''' </summary>
Module KozaiModule
    Public English As Boolean
    Public LangButton As Boolean

    Public Curdr As String
    Public UseEditor As String
    Public FilePath As String
    Public FilePath2 As String
    Public FilePath3 As String
    Public FilePath4 As String

    Public FastX, FastY, FastZ As Integer
    Public Feed, Speed, Kaisu, Feed3, FeedR, SpeedR As Integer
    Public Kijun, TateYoko, MigiHidari, G92, Ofuku As Integer
    Public incp As Integer

    Public G00Hosei, G01Hosei As Double
    Public RapidZ, CutterD, CutterR, Fukasa, NokosiRyo, CutD2, CutR2 As Double
    Public Xkirikomi, XMaxkiri, Zkirikomi As Double
    Public LenX, LenY, LenZ, Nagasa, AngD, AngD2, RapidXplus As Double

    Public Kozai, Box2, Box3, Box4 As Box
    Public Line1 As Line
    Public Area1 As New Area
End Module
