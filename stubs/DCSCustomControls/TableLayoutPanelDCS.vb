' Stand-in for DCSCustomControls.TableLayoutPanelDCS: the designers use it as a plain
' TableLayoutPanel and set nothing of its own.
Public Class TableLayoutPanelDCS
    Inherits TableLayoutPanel
End Class
