' Inherits SimpleDataGrid_setting unchanged; every member and behavior comes from the base class.
Imports FZ_PanDA.Kernel
Imports VariableManager.ClassModule
Imports FZ_CustomControlXP
Imports FZ_FormBaseXP
Imports FZ_PanDAFormXP
Imports System.Drawing.Printing

Public Class SimpleDataGrid_1_setting
    Inherits SimpleDataGrid_setting
End Class
