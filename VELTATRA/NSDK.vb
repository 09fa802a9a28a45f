Imports NBioBSPCOMLib

' Lector de huellas del PC y su motor de búsqueda (NBioBSPCOMLib).
Module NSDK

    Private objNBioBSP As NBioBSP
    Private objSearch As NBioBSPSearch

    Private Sub IniciarNBioBSP()
        If objNBioBSP Is Nothing Then
            objNBioBSP = New NBioBSP
            objSearch = objNBioBSP.Search
        End If
    End Sub

    ' Lee la huella puesta en el lector y la devuelve como texto (FIR); "" si no hay huella.
    Public Function NSDK_GetHuella() As String
        IniciarNBioBSP()
        If objNBioBSP.Device.Open() <> 0 Then Return ""
        If objNBioBSP.Extraction.Capture() <> 0 Then Return ""
        Return objNBioBSP.Extraction.TextFIR
    End Function

    ' Busca la huella en la base cargada; devuelve el id de usuario guardado con ella, "" si no hay.
    Public Function NSDK_IdentifyUser(ByVal fir As String, ByVal level As Integer) As String
        IniciarNBioBSP()
        If fir = "" Then Return ""
        If objSearch.Identify(fir, level) <> 0 Then Return ""
        Return objSearch.UserID
    End Function

    ' Carga el archivo de huellas en el motor de búsqueda; 0 si va bien.
    Public Function NSDK_LoadDB(ByVal file As String) As Integer
        IniciarNBioBSP()
        Return objSearch.LoadDB(file)
    End Function

End Module
