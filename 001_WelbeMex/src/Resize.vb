Imports System.Windows.Forms

Namespace ControlMove

''' <summary>
''' Result of Resized.WhereIs. DoResize starts True and only the Nirgends case turns it off.
''' </summary>
Public Class How

    Private m_Cursor As Cursor
    Private m_Text As String
    Private m_Number As Integer

    Private m_DoResize As Boolean = True
    Private m_X As Integer, m_Y As Integer
    Private m_w As Integer, m_h As Integer

    Public Property DoResize() As Boolean
        Get
            Return m_DoResize
        End Get
        Set(ByVal Value As Boolean)
            m_DoResize = Value
        End Set
    End Property

    Public Property w() As Integer
        Get
            Return m_w
        End Get
        Set(ByVal Value As Integer)
            m_w = Value
        End Set
    End Property

    Public Property h() As Integer
        Get
            Return m_h
        End Get
        Set(ByVal Value As Integer)
            m_h = Value
        End Set
    End Property

    Public Property X() As Integer
        Get
            Return m_X
        End Get
        Set(ByVal Value As Integer)
            m_X = Value
            ' Setting X also overwrites w with its negation, so any w assignment must come after
            ' X. For example, X = 2 leaves w = -2.
            w = -Value
        End Set
    End Property

    Public Property Y() As Integer
        Get
            Return m_Y
        End Get
        Set(ByVal Value As Integer)
            m_Y = Value
            ' Likewise, setting Y overwrites h, so assign Y before h or the h value is lost.
            h = -Value
        End Set
    End Property

    Public Property Cursor() As Cursor
        Get
            Return m_Cursor
        End Get
        Set(ByVal Value As Cursor)
            m_Cursor = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return m_Text
        End Get
        Set(ByVal Value As String)
            m_Text = Value
        End Set
    End Property

    Public Property Number() As Integer
        Get
            Return m_Number
        End Get
        Set(ByVal Value As Integer)
            m_Number = Value
        End Set
    End Property
End Class

Public Class Resized

    Public Enum Where
        Nirgends = 0
        Links = 1
        Links_Unten = 2
        Links_Oben = 3
        Rechts = 4
        Rechts_Unten = 5
        Rechts_Oben = 6
        Unten = 7
        Oben = 8
    End Enum

    ''' <summary>
    ''' Point is taken relative to the control's top-left, and Menge is the band width along each
    ''' edge. Points outside 0..Width or 0..Height give Nirgends.
    ''' </summary>
    Public Function WhereIs(ByVal Point As Drawing.Point, ByVal Steuerelement As System.Windows.Forms.Control, ByVal Menge As Integer) As How

        Dim How As How

        Dim Where As Where = Where.Nirgends

        ' The test order sets precedence: right beats bottom and left, bottom beats left and top,
        ' and left beats top. On a control narrower than twice Menge the right band wins over the
        ' left.
        If Point.X <= Steuerelement.Width And Point.X >= Steuerelement.Width - Menge Then 'Rechts
            Where = Where.Rechts

            If Point.Y <= Steuerelement.Height And Point.Y >= Steuerelement.Height - Menge Then 'Rechts Unten
                Where = Where.Rechts_Unten
            ElseIf Point.Y <= Menge And Point.Y >= 0 Then 'Rechts Oben
                Where = Where.Rechts_Oben
            End If

        ElseIf Point.Y <= Steuerelement.Height And Point.Y >= Steuerelement.Height - Menge Then 'Unten
            Where = Where.Unten

            If Point.X <= Menge And Point.X >= 0 Then 'Links Unten
                Where = Where.Links_Unten
            End If

        ElseIf Point.X <= Menge And Point.X >= 0 Then 'Links
            Where = Where.Links

            If Point.Y <= Menge And Point.Y >= 0 Then 'Links Oben
                Where = Where.Links_Oben
            End If

        ElseIf Point.Y <= Menge And Point.Y >= 0 Then 'Oben
            Where = Where.Oben

        End If

        How = New How
        ' Number holds the Where value as an Integer, from 0 for Nirgends to 8 for Oben.
        How.Number = Where

        Select Case Where

            Case Resized.Where.Nirgends 'Nirgends
                How.Text = "Nirgends"
                How.Cursor = Cursors.Default
                ' X and Y of 0 also reset w and h to 0.
                How.X = 0
                How.Y = 0
                How.DoResize = False
            Case Resized.Where.Links 'Links
                How.Text = "Links"
                How.Cursor = Cursors.SizeWE

                ' The outer half of the band, nearest the edge, gives a positive step and the
                ' inner half a negative one. Menge / 2 is not truncated, so Menge = 5 compares
                ' against 2.5.
                If Point.X >= 0 And Point.X <= Menge / 2 Then
                    ' Menge / 10 is a Double rounded to even on assignment. Menge 20 gives 2, 15
                    ' gives 2, 25 gives 2, and 5 or less gives 0.
                    How.X = Menge / 10
                Else
                    ' Here w stays as the negation of X, and Y is left at 0.
                    How.X = -Menge / 10
                End If

            Case Resized.Where.Links_Unten 'Links Unten
                How.Text = "Links Unten"
                How.Cursor = Cursors.SizeNESW

                If Point.X >= 0 And Point.X <= Menge / 2 Then
                    How.X = Menge / 10
                Else
                    How.X = -Menge / 10
                End If

                If Point.Y >= Steuerelement.Height - Menge / 2 And Point.Y <= Steuerelement.Height Then
                    How.Y = Menge / 10
                    ' h is reset after Y, so bottom-edge cases report h = 0 while top-edge cases
                    ' keep h = -Y.
                    How.h = 0
                Else
                    How.Y = -Menge / 10
                    How.h = 0
                End If

            Case Resized.Where.Links_Oben 'Links Oben
                How.Text = "Links Oben"
                How.Cursor = Cursors.SizeNWSE

                If Point.X >= 0 And Point.X <= Menge / 2 Then
                    How.X = Menge / 10
                Else
                    How.X = -Menge / 10
                End If

                If Point.Y <= Menge / 2 And Point.Y >= 0 Then
                    How.Y = Menge / 10
                Else
                    How.Y = -Menge / 10
                End If

            Case Resized.Where.Rechts 'Rechts
                How.Text = "Rechts"
                How.Cursor = Cursors.SizeWE

                If Point.X >= Steuerelement.Width - Menge / 2 And Point.X <= Steuerelement.Width Then
                    How.X = Menge / 10
                    ' w is reset after X, so right-edge cases report w = 0 while left-edge cases
                    ' keep w = -X.
                    How.w = 0
                Else
                    How.X = -Menge / 10
                    How.w = 0
                End If

            Case Resized.Where.Rechts_Unten 'Rechts Unten
                How.Text = "Rechts Unten"
                How.Cursor = Cursors.SizeNWSE

                If Point.X >= Steuerelement.Width - Menge / 2 And Point.X <= Steuerelement.Width Then
                    How.X = Menge / 10
                    How.w = 0
                Else
                    How.X = -Menge / 10
                    How.w = 0
                End If

                If Point.Y >= Steuerelement.Height - Menge / 2 And Point.Y <= Steuerelement.Height Then
                    How.Y = Menge / 10
                    How.h = 0
                Else
                    How.Y = -Menge / 10
                    How.h = 0
                End If

            Case Resized.Where.Rechts_Oben 'Rechts Oben
                How.Text = "Rechts Oben"
                How.Cursor = Cursors.SizeNESW

                If Point.X >= Steuerelement.Width - Menge / 2 And Point.X <= Steuerelement.Width Then
                    How.X = Menge / 10
                    How.w = 0
                Else
                    How.X = -Menge / 10
                    How.w = 0
                End If

                If Point.Y <= Menge / 2 And Point.Y >= 0 Then
                    How.Y = Menge / 10
                Else
                    How.Y = -Menge / 10
                End If

            Case Resized.Where.Unten 'Unten
                How.Text = "Unten"
                How.Cursor = Cursors.SizeNS

                If Point.Y >= Steuerelement.Height - Menge / 2 And Point.Y <= Steuerelement.Height Then
                    How.Y = Menge / 10
                    How.h = 0
                Else
                    How.Y = -Menge / 10
                    How.h = 0
                End If

            Case Resized.Where.Oben 'Oben
                How.Text = "Oben"
                How.Cursor = Cursors.SizeNS

                If Point.Y <= Menge / 2 And Point.Y >= 0 Then
                    How.Y = Menge / 10
                Else
                    How.Y = -Menge / 10
                End If

        End Select

        Return How

    End Function

End Class

End Namespace
