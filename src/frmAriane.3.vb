Imports System, System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Printing


Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form


#Region " Code généré par le Concepteur Windows Form "

#End Region

End Class ' frmAriane
