' Draws a panel whose client area is filled with a linear gradient from StartColor to EndColor, in
' the direction set by LGradientMode, using double-buffered user painting. It also offers a lookup
' of the focused direct child control.
Imports System.Drawing.Drawing2D

<ToolboxBitmap(GetType(SSPanel), "SSPanelBitmap.bmp")> Public Class SSPanel
    Inherits Panel

    Private pStartColor, pEndColor As Color
    Private pMode As LinearGradientMode

    ''' <summary>
    ''' With user painting, AllPaintingInWmPaint skips the separate background erase and double
    ''' buffering draws off-screen, which together avoid flicker. The defaults are a horizontal
    ''' AliceBlue-to-Aqua fill at 100 by 100.
    ''' </summary>
    Sub New()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.pMode = LinearGradientMode.Horizontal
        Me.pStartColor = Color.AliceBlue
        Me.pEndColor = Color.Aqua
        Me.Height = 100
        Me.Width = 100
    End Sub

#Region "Overriden Methods"

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim rect As Rectangle = Me.ClientRectangle
        Dim start As Color = Me.StartColor
        ' LinearGradientBrush throws when the rectangle has zero width or height, so a collapsed
        ' panel skips the fill.
        If rect.Width > 0 AndAlso rect.Height > 0 Then
            Dim r As New LinearGradientBrush(rect, start, Me.EndColor, Me.LGradientMode)
            e.Graphics.FillRectangle(r, Me.ClientRectangle)
            ' The brush holds a GDI+ handle, so it is released right after the fill.
            r.Dispose()
        End If
        ' Called after the fill so that Paint handlers draw on top of the gradient.
        MyBase.OnPaint(e)
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Checks only direct children and returns the first one with focus; a focused control inside a
    ''' nested container is not found, which gives Nothing.
    ''' </summary>
    Public Function ActiveControl() As Control
        For Each c As Control In Me.Controls
            If c.Focused = True Then
                Return c
            End If
        Next c
        Return Nothing
    End Function

#End Region

#Region "Properties"

    Public Property LGradientMode() As LinearGradientMode
        Get
            Return Me.pMode
        End Get
        Set(ByVal value As LinearGradientMode)
            Me.pMode = value
        End Set
    End Property

    Public Property StartColor() As Color
        Get
            Return Me.pStartColor
        End Get
        Set(ByVal value As Color)
            Me.pStartColor = value
        End Set
    End Property

    Public Property EndColor() As Color
        Get
            Return Me.pEndColor
        End Get
        Set(ByVal value As Color)
            Me.pEndColor = value
        End Set
    End Property

#End Region

End Class
