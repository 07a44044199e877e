Partial Class FPlanos
    Inherits System.Windows.Forms.Form

    Private WithEvents PlantaGUI As AxVECAD_OCXLib.AxVecad
    Private WithEvents BarraHerramientasPlanos As System.Windows.Forms.ToolStrip
    Private WithEvents PerfilGUI As AxVECAD_OCXLib.AxVecad
End Class
