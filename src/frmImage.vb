' Captures a handwritten signature drawn on picSig1, painting each stroke onto a bitmap while
' recording its points in SigArrayX and SigArrayY. MouseDown starts a stroke, takes a Graphics for
' the current image and sets DRAW. MouseMove draws segments and records points only while DRAW is
' set, and MouseUp clears it. SigData turns the points into a hex string, and clearImagebox swaps
' in a blank labelled bitmap and resets the point count.
Imports System.Data.SqlServerCe

Public Class frmImage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim CusSigOldX, CusSigOldY, CusSigMoves, CusSigCounter As Integer
    Dim CusSigArrayX(500) As Integer, CusSigArrayY(500) As Integer
    Dim curCusSigData As String
    '******* Signer ******
    Dim curSigData As String
    Dim SigOldX, SigOldY, SigMoves, SigCounter As Integer
    Dim SigArrayX(1000) As Integer, SigArrayY(1000) As Integer
    Dim intX, intY, intOldX, intOldy As Integer
    Dim bmp As Bitmap
    Dim public_G As Graphics, pen As New Pen(Color.Black)
    Dim x1, y1, x2, y2 As Integer
    Dim DRAW As Boolean

    Public Const YES As Boolean = True
    Public Const NO As Boolean = Not YES
    '*******************

    '***************  Signer Area Coding ************    
    Private Sub picSig1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSig1.MouseUp
        DRAW = NO
    End Sub

    ''' <summary>
    ''' The first point of a stroke stores Y plus 128. Move points keep Y within 0 to 79, so a
    ''' stored Y of 128 or more marks where a new stroke began; for example, a press at Y 10 is
    ''' stored as 138.
    ''' </summary>
    Private Sub picSig1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSig1.MouseDown
        SigOldX = e.X
        SigOldY = e.Y
        SigArrayX(SigMoves) = e.X
        SigArrayY(SigMoves) = e.Y + 128
        SigMoves = SigMoves + 1
        Try
            bmp = Me.picSig1.Image
            Dim G As Graphics = Graphics.FromImage(bmp)
            If public_G IsNot Nothing Then public_G.Dispose()
            public_G = G
            DRAW = YES
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSig1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSig1.MouseMove
        ' Points are recorded only while a button is held, while fewer than 500 are stored, and
        ' while the pointer lies inside the 240 by 80 area, so a stroke leaving the box stops
        ' being drawn.
        If e.Button <> Windows.Forms.MouseButtons.None And SigMoves < 500 And e.X >= 0 And e.X <= 239 And e.Y >= 0 And e.Y <= 79 Then
            If DRAW Then
                public_G.DrawLine(pen, SigOldX, SigOldY, e.X, e.Y)
                Me.picSig1.Image = Nothing
                Me.picSig1.Image = bmp

                SigOldX = e.X
                SigOldY = e.Y
                SigArrayX(SigMoves) = e.X
                SigArrayY(SigMoves) = e.Y
                SigMoves = SigMoves + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each point becomes four characters, X then Y, so 3 recorded points yield a 12-character
    ''' string.
    ''' </summary>
    Private Function SigData() As String
        Dim strings As String = ""
        For SigCounter = 0 To SigMoves - 1
            strings = strings & PadHex(SigArrayX(SigCounter)) & PadHex(SigArrayY(SigCounter))
        Next
        Return strings
    End Function

    Private Function PadHex(ByVal InNum As Integer) As String
        ' Keeps the first two hex digits and left-pads to two, so every value becomes exactly two
        ' characters: 5 gives 05, 239 gives EF, and 300 (12C) gives 12.
        PadHex = Mid(Hex(InNum), 1, 2).PadLeft(2, "0"c)
    End Function
    Private Sub clearImagebox(ByVal sText As String)
        Dim G As Graphics
        Dim SolidBrush1 As SolidBrush
        Dim Font1 As Font

        Dim pen As New Pen(Color.Black)
        Font1 = New Font("Arial", 16, FontStyle.Regular)
        SolidBrush1 = New SolidBrush(Color.Gray)

        bmp = New Bitmap(Me.picSig1.Width, Me.picSig1.Height)
        G = Graphics.FromImage(bmp)

        G.Clear(Color.LightSkyBlue)
        G.DrawString(sText, Font1, SolidBrush1, 0.0F, 0.0F)
        G.DrawRectangle(pen, 0, 0, Me.picSig1.Width - 1, Me.picSig1.Height - 1)
        If Me.picSig1.Image IsNot Nothing Then Me.picSig1.Image.Dispose()
        Me.picSig1.Image = Nothing
        Me.picSig1.Image = bmp

        public_G = G
        SigMoves = 0
        SigOldX = 0
        SigOldY = 0
        SigCounter = 0
        G.Dispose()
        G = Nothing
        pen.Dispose()
        Font1.Dispose()
        SolidBrush1.Dispose()
    End Sub
    Private Sub btnSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSign.Click
        If btnSign.Text = "Customer Sign" Then
        End If
    End Sub
End Class
