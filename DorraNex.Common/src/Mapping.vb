' Builds links to a public mapping web site that show one address or give directions between two,
' filling fixed query templates with escaped values. Both builders keep only the first line of
' each street address and pass every field through EscapeValue.
Option Compare Text

Public Class Mapping

#Region " Mapping Utilities "

    Private Const MapURL As String = _
        "http://www.mapquest.com/maps/map.adp" & _
        "?cid=lfmaplink" & _
        "&address={0}" & _
        "&city={1}" & _
        "&state={2}" & _
        "&zipcode={3}" & _
        "&country={4}"
    Private Const DirectionsURL As String = _
        "http://www.mapquest.com/directions/main.adp" & _
        "?go=1" & _
        "&1a={0}" & _
        "&1c={1}" & _
        "&1s={2}" & _
        "&1z={3}" & _
        "&2a={4}" & _
        "&2c={5}" & _
        "&2s={6}" & _
        "&2z={7}"

    Private Sub New()
    End Sub

    Private Shared Function EscapeValue(ByVal Value As String) As String
        If Value Is Nothing Then Return String.Empty
        ' Nothing becomes an empty parameter; otherwise the value is percent-escaped and encoded
        ' spaces become "+", so "St. Louis" turns into "St.+Louis".
        Return Uri.EscapeDataString(Value).Replace("%20", "+")
    End Function

    Public Shared Function BuildMapURL(ByVal Address As String, ByVal City As String, ByVal State As String, ByVal Zip As String, Optional ByVal Country As String = "US") As String
        ' Only the text before the first CR of the address is used, so "12 Oak St" & vbCrLf &
        ' "Apt 4" yields "12+Oak+St". Each value is escaped, with spaces sent as "+".
        Return String.Format(MapURL, EscapeValue(Address.Split(vbCr)(0)), EscapeValue(City), EscapeValue(State), EscapeValue(Zip), EscapeValue(Country))
    End Function

    Public Shared Function BuildDirectionsURL(ByVal FromAddress As String, ByVal FromCity As String, ByVal FromState As String, ByVal FromZip As String, ByVal ToAddress As String, ByVal ToCity As String, ByVal ToState As String, ByVal ToZip As String) As String
        ' Street addresses are split before escaping, so FromAddress and ToAddress must not be
        ' Nothing even though the other fields may be; the From values fill 1a, 1c, 1s and 1z, and
        ' the To values fill 2a, 2c, 2s and 2z.
        Return String.Format(DirectionsURL, EscapeValue(FromAddress.Split(vbCr)(0)), EscapeValue(FromCity), EscapeValue(FromState), EscapeValue(FromZip), EscapeValue(ToAddress.Split(vbCr)(0)), EscapeValue(ToCity), EscapeValue(ToState), EscapeValue(ToZip))
    End Function

    Public Shared Function BuildDirectionsURL(ByVal ToAddress As String, ByVal ToCity As String, ByVal ToState As String, ByVal ToZip As String) As String
        ' The origin fields are sent empty, producing "&1a=&1c=&1s=&1z=", so only the destination
        ' is filled in.
        Return BuildDirectionsURL(String.Empty, String.Empty, String.Empty, String.Empty, ToAddress, ToCity, ToState, ToZip)
    End Function

#End Region

End Class
