''' <summary>
''' What DrawChromosomesForm calls on a builder: ChromosomeBuilder draws normal chromosomes and
''' DerivativeBuilder draws derivative ones, each onto a bitmap of its own.
''' </summary>
Public Interface CytoBuilderInterface
    Function getCytobands(ByVal filename As String) As ArrayList
    Function DrawChromosomes(ByVal myList As ArrayList, ByVal type As ArrayList) As Bitmap
    Function getChrColorByStain(ByVal colorStain As String, ByVal chrColor() As Brush) As Brush
    Sub DrawCentromeres(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer)
    Sub DrawP_Arm(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer)
    Function DrawQ_Arm(ByVal myList As ArrayList, ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer) As Integer
    Sub DrawBandLabels(ByVal chr As String, ByVal xpos As Integer, ByVal ypos As Integer)
End Interface
