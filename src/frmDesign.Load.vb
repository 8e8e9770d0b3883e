' Stores a loading flag and copies it to each of the five child controls that exist; on form load
' it calls InitSet, then AllSave only when ReLoad is set.
Imports dreamZip


Partial Public Class frmDesign
    Inherits System.Windows.Forms.Form

    Public Property Loading() As Boolean
        Get
            Return _Loading
        End Get
        Set(ByVal value As Boolean)
            _Loading = value
            ' Controls that are still Nothing are skipped, so the value is kept only in _Loading
            ' for them.
            If cDdcList IsNot Nothing Then
                cDdcList.Loading = value
            End If
            If cDdcDetail IsNot Nothing Then
                cDdcDetail.Loading = value
            End If
            If cDdcBottom IsNot Nothing Then
                cDdcBottom.Loading = value
            End If
            If cDdcListSMF IsNot Nothing Then
                cDdcListSMF.Loading = value
            End If
            If cDdcDetailSMF IsNot Nothing Then
                cDdcDetailSMF.Loading = value
            End If
        End Set
    End Property

    Private Sub frmDesign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitSet()
        If ReLoad Then
            AllSave()
        End If
        ' ReLoad is cleared after each load, so a later load does not save again.
        ReLoad = False
    End Sub
End Class
