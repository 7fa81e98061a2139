' Shows a map centred on a given coordinate inside an embedded web browser. A caller passes
' latitude and longitude strings to GetLatLng, which builds a complete HTML page through GetMaps
' and stores it in a shared field. The form's Load handler then gives that page to the browser
' control. GetLatLng must therefore run before the form loads, or the browser receives whatever
' Maps holds, which starts as Nothing.
Imports System.Text
Public Class MapView
    ''' <summary>
    ''' Holds the last coordinates passed in; only GetLatLng writes these fields.
    ''' </summary>
    Dim latitud As String
    Dim longitud As String
    Dim Maps As String


    Private Sub MapView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sb As New StringBuilder
        ' Shows the page from the most recent GetLatLng call; calls made after loading don't
        ' reassign DocumentText.
        WebBrowser1.DocumentText = Maps
    End Sub
    Public Sub GetLatLng(lat As String, lng As String)
        latitud = lat
        longitud = lng
        Maps = GetMaps(latitud, longitud)
    End Sub
    ''' <summary>
    ''' Splices lat and lng verbatim into the script twice, as map centre and marker position, so
    ''' they must read as numeric literals, such as "40.4" and "-3.7".
    ''' </summary>
    Function GetMaps(ByVal lat As String, ByVal lng As String)

        ' This local shadows the field, so the field changes only through GetLatLng's assignment.
        Dim Maps As String
        Maps = "<!DOCTYPE html> " &
"<html> " &
"<head> " &
    "<meta name=""viewport"" content=""initial-scale=1.0, user-scalable=no"" /> " &
    "<meta http-equiv=""X-UA-Compatible"" content=""IE=edge""> " &
    "<style type=""text/css""> " &
        "html { height: 100% }  " &
        "body { height: 100%; margin: 0; padding: 0 } " &
        "#mapa_div { height: 100% } " &
    "</style> " &
    "<script type=""text/javascript"" src=""http://maps.googleapis.com/maps/api/js?sensor=false""> " &
    "</script> " &
    "<script type=""text/javascript""> " &
    "var marker = null; function funcionClick() { " &
        "if (marker.getAnimation() != null) { " &
            "marker.setAnimation(null); " &
        "} else { " &
            "marker.setAnimation(google.maps.Animation.BOUNCE); " &
        "} } function inicializar_mapa() { " &
        "var mapOptions = { " &
            "center: new google.maps.LatLng(" & lat & "," & lng & "), " &
            "zoom: 16, " &
            "mapTypeId: google.maps.MapTypeId.ROADMAP " &
        "}; " &
        "var map = new google.maps.Map(document.getElementById(""mapa_div""), mapOptions); " &
        "var pos = new google.maps.LatLng(" & lat & "," & lng & "); " &
        "marker = new google.maps.Marker({ position: pos, map: map, title:""Posición Actual"", animation: google.maps.Animation.DROP }); " &
        "marker.setIcon(""http://www.myiconfinder.com/uploads/iconsets/32-32-2cf65dcba39e9ba577fccb630a2b93bf.png""); google.maps.event.addListener(marker, 'click', funcionClick); } </script> </head> <body onload=""inicializar_mapa()""> " &
        "<div id=""mapa_div"" style=""width:100%; height:100%""></div> </body> </html>"

        Return Maps
    End Function

End Class
