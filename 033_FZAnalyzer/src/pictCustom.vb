' PictureBox whose OnPaintBackground override does nothing, so no background is painted.
Option Explicit On


Imports FZ_CustomControl
Imports FZ_PanDAForm
Imports FZ_FormBase

Public Class pictCustom
  Inherits PictureBox

  Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

  End Sub
End Class
