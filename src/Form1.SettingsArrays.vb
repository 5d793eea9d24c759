' Declares the form's shared state, which is mostly fixed-size String, Boolean, Integer and Double
' arrays plus a few collections, so that every method of the partial Form1 class can read and
' write it. The constructor builds the designer controls, and Dispose releases them before the
' base form.
Imports System

Imports System.Collections.ObjectModel



Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Változók"
    Dim FileList2 As New Collection
    ''' <summary>
    ''' In VB the number is the upper bound, so szink(1000) holds 1001 elements, indices 0 to 1000.
    ''' These arrays never grow, so writing past that bound throws IndexOutOfRangeException.
    ''' </summary>
    Public szink(1000) As String, szinkprogram(1000) As String
    Dim star(5) As String 'biztonság kedvéért egyel több a tagok száma
    Public hovamentgyakori(100) As String, utperc(100) As Integer
    Dim vege(1000) As String
    Public FrequentEnabled(100) As Boolean, RareEnabled(100) As Boolean
    Public FrequentUnits(100) As String
    Public FrequentIntervals(100) As Integer, utora(100) As Integer, idozit(100) As String, perc(100) As Double, Hours(100) As Double
    Public utana(100) As Boolean
    Public lastment(100) As String
    Public hovamentritka(100) As String
    Public feladat(100) As String, Filters(100) As String
    Public lastmentdate(1000) As String, balot(100) As String, jobbot(100) As String
    Public elemek(1000) As String, elemekch(1000) As Boolean
    Public TaskNames(1000) As String, fich(1000) As Boolean
    Public ScheduleNames(1000) As String, idtart(1000) As String
    Public PathItems(1000) As String, pich(1000) As Boolean
    ''' <summary>
    ''' SendPaths is typed to String, while the plain Collection fields accept any object.
    ''' </summary>
    Dim mithajt(100) As String, SendPaths As New Collection(Of String)
    Public autle(1000) As String, autlehely(1000) As String, autlech(1000) As Boolean
    Dim AutoDownloaded(1000) As Boolean
    Dim FileCollection As New Collection, FileCollectionTwo As New Collection
    Public becslist(1000) As String, becslistch(1000) As Boolean, becsmi(1000) As String
    Public autlefelh(1000) As String, AutoSenderFilterOn(1000) As Boolean
    Public minden(1000) As String, mindenfel(1000) As String, mindenfelc(1000) As Boolean, mindenhely(1000) As String, mindenforras(1000) As Boolean
    Dim bwalehova(1000) As Integer, bwalek(1000) As Integer, bwaleli1(1000) As String
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before other form code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is released only on an explicit dispose, and Finally still disposes the
            ' base form if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
