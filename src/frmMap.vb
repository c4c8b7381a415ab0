Imports System.Math
''' <summary>
''' Map window state: the fields below hold the grid size, the searched locators, the mouse position
''' and the drawing colours.
''' </summary>
Public Class frmMap
    Dim iNBigSqX As Integer 'numero di grandi quadrati in direzione NF
    Dim iNBigSqY As Integer 'numero di grandi quadrati in direzione EW
    Dim sBigSqName() As String 'localizzatori per grandi quadrati : ad esempio JN81 settore QB
    'iMapNum: seleziona la regione della mappa del mondo da mostrare
    '         se si clicca sulla zona corrispondente.
    '         0: mondo intero, X: NF = 18-X, Y: EW = 6
    Dim iMapNum As Integer = 0
    Dim rCurrX, rCurrY As Single 'coordinate correnti del puntatore del mouse
    Dim sLoc() As String 'locatori cercati, singolo o doppio
    Dim iRightClick As Integer 'numero di click consecutivi sullo stesso punto, per creare un montaggio circolare
    ''' <summary>
    ''' An X and a Y entry at the same index make one point.
    ''' </summary>
    Dim rPX(), rPY() As Single 'coordinate X,Y dei punti per la mappa
    Dim bDrawQRB As Integer 'controlla se devo disegnare il raggio
    Dim bDrawSqr As Integer 'controlla se devo disegnare i quadrati del locatore in cui mi trovo
    ''' <summary>
    ''' Both axes use this count. With the 324 big squares arranged 18 by 18, a whole axis spans 18
    ''' × 240 = 4320 points.
    ''' </summary>
    Private Const POINTPERBIGSQ_XY = 240 'numero di punti della griglia in uno dei 324 grandi quadrati
    Dim CLR_QRB As Integer 'colore degli archi quando si sceglie il locatore OTH
    Dim CLR_QRB_LINE As Integer 'colore delle rette che indicano la direzione per OTH
    Dim CLR_SQUARE As Integer 'colore dei quadrati per il locatore doppio
    Dim CLR_QSO_WKD As Integer 'colore del quadratino che indica il QSO con locatore già wkd
    Dim CLR_MY_LOCATOR As Integer 'colore della crocetta che indica il proprio QTH
    Dim CLR_GEO_LOCATOR As Integer 'colore della croce che indica il proprio locatore in coordinate geografiche
    Dim CLR_TIMEZONE As Integer 'colore per i piani di ugual tempo


End Class
