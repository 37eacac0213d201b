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

#Region "Calcul du noeud"
    Private Sub TraitementNum()
    End Sub

    Private Sub InitialisationCadre()
    End Sub

    Private Sub BoucleEdition()
    End Sub
#End Region

#Region "Dessin"
    Private Sub CreationImage()
    End Sub

    Private Sub TracageCadre()
    End Sub

    Private Sub Retracage()
    End Sub

    Private Sub Photo(ByRef Capture As Bitmap)
    End Sub
#End Region

End Class ' frmAriane
