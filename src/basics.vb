''' <summary>
''' Commonly used state of the program: frmLA creates one instance and calls init before its
''' controls are built; the values themselves are Shared.
''' </summary>
Friend Class basics
    Friend Shared myScreenLen As Integer    'Breite der Darstellung in Pixeln
    Friend Shared myMode As Char            'S = Einzelmessung/Datei, C = kontinuierlich, A = gestoppt
    Friend Shared myTM As UInt32
    Friend Shared isSaved As Boolean
    Friend Shared configChanged As Boolean
    Friend Shared configSaved As Boolean
    Friend Shared interprChanged As Boolean
    Friend Shared interprSaved As Boolean

    Friend Sub init()
        myScreenLen = 1000
        myMode = "N"c       'noch keine Daten
        myTM = 0
        isSaved = True
        configChanged = False
        configSaved = False
        interprChanged = False
        interprSaved = False
    End Sub
End Class
