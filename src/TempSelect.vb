' Holds two Short values and one reference each to a clsTrail, clsArea, clsPntInt and clsConRing.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
<ProgId("TempSelect_NET.TempSelect")> Public Class TempSelect
    Public TypeInt As Short
    Public IndexInt As Short
    Public pTrail As clsTrail
    Public pArea As clsArea
    Public pPntInt As clsPntInt
    Public pConRing As clsConRing


    ''' <summary>
    ''' Called from New. It sets all four references to Nothing, which is already their default
    ''' value.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        pTrail = Nothing
        pArea = Nothing
        pPntInt = Nothing
        pConRing = Nothing
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
