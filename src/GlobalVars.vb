Module GlobalVars
    ' La fenetre principale, posee par Main_Load 
    Public FMain As Main
End Module
