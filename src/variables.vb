' Holds application-wide state shared between forms: named map overlays, the Sets structure of
' user settings (home coordinates, proxy, data path, zoom) and scratch values. frmview adds
' TOP_View and TOP_TrackView to its map, so markers put into them show there.
Imports System.Windows.Forms
Imports GMap.NET.WindowsForms

Module variables

    Public myImageList As New ImageList

    Public TOP_POI As New GMapOverlay("TOP_POIT")
    Public TOP_backs As New GMapOverlay("TOP_backs")
    Public TOP_Click As New GMapOverlay("TOP_click")
    
    Public TOP_View As New GMapOverlay("TOP_View")
    Public TOP_TrackView As New GMapOverlay("TOP_TrackView")
    ''' <summary>
    ''' Sets is a value type, so fields not yet filled stay Nothing, zero or False.
    ''' </summary>
    Public ss As Sets

    Public NeueGruppe As String ' Enthält den Namen der Gruppe, die als letztes bei der Suche "markiert" wurde und wohin kopiert werden soll
    Public MeasuredBearing As Double
    Public ToDo As String
    Public Buffer As String
    Public bufferN As Integer
    Public version As String

    Structure Sets
        Public HomeLat As String
        Public HomeLon As String
        Public Kartentyp As String
        Public geschwindigkeit As String
        Public Entfernung As String
        Public ProxyUse As Boolean
        Public ProxyIP As String
        Public ProxyPort As Integer
        Public Datenpfad As String
        Public zoom As String

    End Structure

End Module
