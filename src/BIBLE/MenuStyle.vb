' Owner-draws WinForms MenuItem objects, both items on the main menu bar and items in drop-down
' sub-menus, using colors, a font, icon effects and item sizes held in private fields. A caller
' forwards each item's MeasureItem event to MeasureMenuItem and its DrawItem event to
' DrawMenuItem, optionally passing an icon. Both methods decide the item's kind the same way, by
' comparing the item's Parent with its MainMenu. Setting Style runs a preset routine that rewrites
' every drawing field, so colors set through the individual properties only survive if they are
' set after Style or if msUser is chosen. Sidebar width, font and heights feed both measuring and
' drawing, so they should not change between the two events.
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Namespace Bible
Public Class MenuStyle

    ' ################# CLASS ################
    '   Apply Style to a Menu
    ' ########################################

    ' ################# ENUMs ################
    Public Enum MenuStyles
        ''' <summary>
        ''' Each member from msNormal to msModern5 maps to one preset routine in SetMenuStyles.
        ''' </summary>
        msNormal
        msXpBlue
        msXpOlive
        msXpSilver
        msModern1
        msModern2
        msModern3
        msModern4
        msModern5
        ''' <summary>
        ''' msUser has no preset, so selecting it keeps whatever values the fields already hold,
        ''' including ones set through the individual properties.
        ''' </summary>
        msUser
    End Enum
    ' ################# ENUMs ################

    ' ################# VARs #################
    Private mmsMenuStyle As MenuStyles = MenuStyles.msNormal
    ''' <summary>
    ''' Width in pixels of the icon and check column at the left of sub-menu items; text starts 2
    ''' pixels past it, and MeasureMenuItem adds it to the item width.
    ''' </summary>
    Private mintSideBarWidth As Integer = 23
    Private mclrSideBarA As Color = SystemColors.Control
    Private mclrSideBarB As Color = SystemColors.Control
    Private mclrBackColor As Color = Color.White
    Private mclrForeColor As Color = SystemColors.ControlText
    Private mclrSeparatorColor As Color = SystemColors.ControlDark
    ''' <summary>
    ''' Alpha 70 of 255 makes the selection fill translucent over the item background.
    ''' </summary>
    Private mclrSelectA As Color = Color.FromArgb(70, SystemColors.Highlight)
    Private mclrSelectB As Color = Color.FromArgb(70, SystemColors.Highlight)
    Private mclrSelectColor As Color = SystemColors.Highlight
    ''' <summary>
    ''' Used for measuring and drawing every item, so measured and painted text sizes match.
    ''' </summary>
    Private mFont As Font = New Font("Tahoma", 10.5, FontStyle.Regular)
    ''' <summary>
    ''' When True, enabled icons in unselected items are drawn as a semi-transparent copy from
    ''' GetHazyIcon.
    ''' </summary>
    Private mblnDrawHazyIcons As Boolean = True
    ''' <summary>
    ''' When True, a selected item's icon gets a grey copy from GetGreyIcon drawn behind it as a
    ''' shadow.
    ''' </summary>
    Private mblnDrawIconShadow As Boolean = True
    ''' <summary>
    ''' Read only by MeasureMenuItem, for sub-menu text items; main-bar items use a fixed height of
    ''' 9.
    ''' </summary>
    Private mintMenuItemHeight As Integer = 22
    Private mintMenuSeparatorHeight As Integer = 3
    ' ################# VARs #################

    Public Sub New()
        ' Going through the property runs SetMenuStyles, so the msNormal preset rewrites fields
        ' that already hold the same initial values, and a new Font is created.
        Me.Style = MenuStyles.msNormal
    End Sub

    ' ################ PUBLIC ################
    Public Sub DrawMenuItem(ByVal mi As MenuItem, ByVal e As DrawItemEventArgs, Optional ByVal ico As Image = Nothing)
        ' -> Our MAIN PROCEDURE

        ' -> Get the MainMenu
        Dim main As Menu = mi.GetMainMenu

        ' -> Get the MenuItem Rectangle
        Dim myRect As Rectangle = e.Bounds
        ' Shared by the text and shortcut drawing below and disposed at the end of the method.
        Dim myFormat As New StringFormat

        Dim nx As Integer
        Dim ny As Integer

        ' -> Check the Parent of the MenuItem
        If Not mi.Parent Is main Then
            ' ************* SUB-MENU ITEMS *************

            ' -> Set the MenuItems background and the SideBar
            Dim brushBack As New SolidBrush(mclrBackColor)
            ' The gradient brush spans the sidebar horizontally, blending SideBarColorA on the
            ' left into SideBarColorB on the right.
            Dim brushBackGrad As New LinearGradientBrush(New Rectangle(myRect.X, myRect.Y, myRect.X + mintSideBarWidth, myRect.Height), mclrSideBarA, mclrSideBarB, LinearGradientMode.Horizontal)
            ' The whole item is painted in the background color first, and the sidebar band is
            ' then painted over its left part.
            e.Graphics.FillRectangle(brushBack, myRect)
            e.Graphics.FillRectangle(brushBackGrad, myRect.X, myRect.Y, myRect.X + mintSideBarWidth, myRect.Height)
            brushBack.Dispose()
            brushBackGrad.Dispose()

            ' -> Check if is a TEXT or SEPARATOR
            If mi.Text <> "-" Then
                ' -> ITEM
                ' -> Check the Shortcut option 
                myFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
                ' CBool of the Shortcut enum is True for any shortcut other than Shortcut.None,
                ' whose value is 0; And evaluates both sides rather than short-circuiting.
                If (mi.ShowShortcut) And CBool(mi.Shortcut) Then
                    ' The tab stop sits 70 pixels short of the right edge and is set only on items
                    ' wider than 70, so the offset stays positive.
                    If myRect.Width > 70 Then myFormat.SetTabStops(myRect.Width - 70, New Single(0) {})
                End If

                ' -> The Position of the Menu Text
                nx = myRect.X + mintSideBarWidth
                nx += 2
                ' Centers the text vertically: with Top 0, height 22 and a measured text height of
                ' 17, the result 2.5 is rounded to even when stored in the Integer, giving ny = 2.
                ny = myRect.Top + ((myRect.Height - e.Graphics.MeasureString(mi.Text, mFont, 1000, myFormat).Height) / 2)

                ' Selection is tested first; icon, check mark and text are drawn afterwards so
                ' they appear on top of the highlight.
                If (e.State And DrawItemState.Selected) <> 0 Then
                    If mi.Enabled Then
                        ' -> MenuItem is highlighted
                        myRect.Width -= 1
                        myRect.Height -= 1
                        Dim brushBackSelect As New LinearGradientBrush(myRect, mclrSelectA, mclrSelectB, LinearGradientMode.Horizontal)
                        e.Graphics.FillRectangle(brushBackSelect, myRect)
                        e.Graphics.DrawRectangle(New Pen(mclrSelectColor), myRect)
                        brushBackSelect.Dispose()
                        If Not ico Is Nothing Then
                            If mblnDrawIconShadow Then
                                ' The grey shadow is drawn at offset (3,4) and the icon at (2,2)
                                ' over it, so the shadow shows 1 pixel to the right and 2 pixels
                                ' below; Using disposes the temporary bitmap.
                                Using imgGrey As Image = GetGreyIcon(ico)
                                    e.Graphics.DrawImage(imgGrey, myRect.X + 2 + 1, myRect.Y + 2 + 2)
                                End Using
                            End If
                            e.Graphics.DrawImage(ico, myRect.X + 2, myRect.Y + 2)
                        End If
                    Else
                        ' -> Disabled MenuItem
                        If Not ico Is Nothing Then ControlPaint.DrawImageDisabled(e.Graphics, ico, myRect.X + 2 + 1, myRect.Y + 2 + 2, mclrSideBarA)
                    End If
                Else

                    ' Unselected icons sit at offset (3,4), one pixel right and two down from the
                    ' selected position, so the icon appears to lift when it is highlighted.
                    If Not ico Is Nothing Then
                        If mi.Enabled Then
                            If mblnDrawHazyIcons Then
                                ' GetHazyIcon returns a new bitmap on each call; Using disposes it
                                ' after drawing.
                                Using imgHazy As Image = GetHazyIcon(ico)
                                    e.Graphics.DrawImage(imgHazy, myRect.X + 3, myRect.Y + 3 + 1)
                                End Using
                            Else
                                e.Graphics.DrawImage(ico, myRect.X + 3, myRect.Y + 3 + 1)
                            End If
                        Else
                            ' Disabled icons are drawn greyed by ControlPaint against
                            ' SideBarColorA as the background color.
                            ControlPaint.DrawImageDisabled(e.Graphics, ico, myRect.X + 3, myRect.Y + 3 + 1, mclrSideBarA)
                        End If
                    End If
                End If

                If mi.Checked Then

                    ' -> MenuItem is Checked
                    Dim rChecked As New Rectangle(1, e.Bounds.Y + 1, mintSideBarWidth - 4, e.Bounds.Height - 3)
                    ' The check box starts at X = 1 and is 4 pixels narrower than the sidebar and
                    ' 3 pixels shorter than the item: 19 by 19 for width 23 and height 22, filled
                    ' with the selection gradient.
                    Dim pBrush As New LinearGradientBrush(rChecked, mclrSelectA, mclrSelectB, LinearGradientMode.Horizontal)
                    e.Graphics.FillRectangle(pBrush, rChecked)
                    e.Graphics.DrawRectangle(New Pen(mclrSelectColor), rChecked)

                    ' Antialiasing stays set on e.Graphics for the rest of this call, so the text
                    ' drawn below is also smoothed.
                    e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

                    If mi.RadioCheck Then
                        ' -> RadioCheck Style
                        rChecked.X += 6
                        rChecked.Y += 6
                        rChecked.Width -= 12
                        rChecked.Height -= 12
                        e.Graphics.FillEllipse(pBrush, rChecked)
                        e.Graphics.DrawEllipse(New Pen(mclrSelectColor), rChecked)
                    Else
                        ' -> Normal Style
                        Dim gp As New GraphicsPath()
                        ' Two joined strokes, from (5,10) to (8,14) and on to (13,6) relative to
                        ' the box, form a tick sized for a 19-pixel box.
                        gp.AddLine(rChecked.X + 5, rChecked.Y + 10, rChecked.X + 8, rChecked.Y + 14)
                        gp.AddLine(rChecked.X + 8, rChecked.Y + 14, rChecked.X + 13, rChecked.Y + 6)
                        e.Graphics.DrawPath(New Pen(mclrSelectColor, 2), gp)
                        gp.Dispose()
                    End If
                    pBrush.Dispose()
                End If

                ' -> Check if the MenuItem is Enabled
                If mi.Enabled Then
                    ' -> MenuItem Enabled
                    Dim brushFore As New SolidBrush(mclrForeColor)

                    ' -> Draw the Foreground MenuText and Shortcut Text
                    If (mi.ShowShortcut) And CBool(mi.Shortcut) Then
                        ' -> Draw the Text and TAB + SHORTCUT Text
                        e.Graphics.DrawString(mi.Text, mFont, brushFore, nx, ny, myFormat)
                        ' Far alignment is set only after the label has been drawn, so only the
                        ' shortcut is right-aligned, ending at 18 pixels before the item's right
                        ' edge.
                        myFormat.Alignment = StringAlignment.Far
                        ' The shortcut comes from GetMenuItemShortCut, the same text that
                        ' MeasureMenuItem added to the width after a tab.
                        e.Graphics.DrawString(Me.GetMenuItemShortCut(mi), mFont, brushFore, e.Bounds.Width - 18, ny, myFormat)
                    Else
                        ' -> Draw ONLY the Text
                        e.Graphics.DrawString(mi.Text, mFont, brushFore, nx, ny, myFormat)
                    End If
                    brushFore.Dispose()
                Else
                    ' -> MenuItem Disabled (Grey)
                    If (mi.ShowShortcut) And CBool(mi.Shortcut) Then
                        ' -> Draw the Text and TAB + SHORTCUT Text
                        e.Graphics.DrawString(mi.Text, mFont, SystemBrushes.ControlDark, nx, ny, myFormat)
                        ' Same layout as the enabled branch, but drawn with the system ControlDark
                        ' brush instead of ForeColor.
                        myFormat.Alignment = StringAlignment.Far
                        e.Graphics.DrawString(Me.GetMenuItemShortCut(mi), mFont, SystemBrushes.ControlDark, e.Bounds.Width - 18, ny, myFormat)
                    Else
                        ' -> Draw ONLY the Text
                        e.Graphics.DrawString(mi.Text, mFont, SystemBrushes.ControlDark, nx, ny, myFormat)
                    End If
                End If

            Else
                ' -> MenuSeparator

                e.Graphics.DrawLine(New Pen(mclrSeparatorColor), myRect.X + mintSideBarWidth + 3, myRect.Y + 1, myRect.Width, myRect.Y + 1)

            End If
        Else
            ' ************* MAIN MENU ITEMS *************

            ' -> Center the Text inside the MenuItem
            nx = (myRect.Width - e.Graphics.MeasureString(mi.Text, mFont).Width) / 2
            ' Centers the label in the bar item: with width 40 and a measured text width of 30, nx
            ' = 5, and the next line moves it to Left + 10.
            ny = (myRect.Height - e.Graphics.MeasureString(mi.Text, mFont).Height) / 2
            ' The extra 5 pixels go with MeasureMenuItem reporting main-bar widths 5 pixels
            ' narrower than the measured text.
            nx += myRect.Left + 5
            ny += myRect.Top

            ' -> Check the Shortcut option 
            myFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show

            ' HotLight is tested before Selected, so an item that is both hot and selected is
            ' painted as hot.
            If (e.State And DrawItemState.HotLight) <> 0 Then
                ' -> MenuItem is hot
                myRect.X += 1
                myRect.Y += 1
                myRect.Width -= 1
                myRect.Height -= 2
                e.Graphics.FillRectangle(New SolidBrush(mclrSelectA), myRect)
                e.Graphics.DrawRectangle(New Pen(mclrSelectColor), myRect)
            ElseIf (e.State And DrawItemState.Selected) <> 0 Then
                ' -> MenuItem is opened
                Dim brushBackSelect As New LinearGradientBrush(myRect, mclrSideBarA, mclrSideBarB, LinearGradientMode.Horizontal)
                ' The gradient brush was built on the original rectangle, before this shift of 1
                ' pixel down and 1 pixel narrower.
                myRect.Y += 1
                myRect.Width -= 1
                e.Graphics.FillRectangle(brushBackSelect, myRect)
                brushBackSelect.Dispose()
                e.Graphics.DrawRectangle(SystemPens.ControlDark, myRect)
            Else
                ' -> Normal MenuItem
                myRect.Width += 3
                myRect.Height += 3
                e.Graphics.FillRectangle(SystemBrushes.Control, myRect)
            End If

            ' -> Draw the Text
            e.Graphics.DrawString(mi.Text, mFont, New SolidBrush(mclrForeColor), nx, ny, myFormat)
        End If

        ' The StringFormat is the only object created here that is disposed on every path.
        myFormat.Dispose()
    End Sub
    ''' <summary>
    ''' Sets e.ItemHeight and e.ItemWidth, the box that DrawMenuItem later receives as e.Bounds.
    ''' </summary>
    Public Sub MeasureMenuItem(ByVal mi As MenuItem, ByVal e As MeasureItemEventArgs)
        ' -> Get the MainMenu of the MenuItem
        Dim main As Menu = mi.GetMainMenu

        Dim myFormat As New StringFormat

        If Not mi.Parent Is main Then
            ' -> SUB-MENU 

            ' -> IS TEXT OR SEPARATOR
            If mi.Text = "-" Then
                ' Separators get a height of 3 with no width set.
                e.ItemHeight = mintMenuSeparatorHeight
            Else
                ' -> Check the Shortcut option 
                myFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show

                ' -> Define the Height of MenuItem
                e.ItemHeight = mintMenuItemHeight

                ' -> Check if Shortcut is enabled
                If (mi.ShowShortcut) And CBool(mi.Shortcut) Then
                    ' Measures the label plus a tab and the shortcut text as one string, then adds
                    ' the sidebar and 20 pixels: a measured 120 gives 120 + 23 + 20 = 163.
                    e.ItemWidth = CInt(e.Graphics.MeasureString(Me.GetMenuItemText(mi), mFont, 1000, myFormat).Width) + mintSideBarWidth + 20
                Else
                    ' Without a shortcut, the padding added after the sidebar is 10 instead of 20.
                    e.ItemWidth = CInt(e.Graphics.MeasureString(mi.Text, mFont, 1000, myFormat).Width) + mintSideBarWidth + 10
                End If
            End If

        Else
            ' -> MAIN MENU
            e.ItemHeight = 9
            ' Bar items are 5 pixels narrower than their measured text; the Single result is
            ' converted to Integer when assigned.
            e.ItemWidth = e.Graphics.MeasureString(mi.Text, mFont, 1000, myFormat).Width - 5
        End If

        myFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Setting Style reapplies a preset, so any color, font or flag set earlier through the other
    ''' properties is overwritten unless the value is msUser.
    ''' </summary>
    Public Overloads Property Style() As MenuStyles
        Get
            Return mmsMenuStyle
        End Get
        Set(ByVal Value As MenuStyles)
            mmsMenuStyle = Value
            Me.SetMenuStyles()
        End Set
    End Property

    ''' <summary>
    ''' Read by both MeasureMenuItem and DrawMenuItem, and overwritten by every preset.
    ''' </summary>
    Public Property SideBarWidth() As Integer
        Get
            Return mintSideBarWidth
        End Get
        Set(ByVal Value As Integer)
            mintSideBarWidth = Value
        End Set
    End Property

    ''' <summary>
    ''' Besides starting the sidebar gradient, this color is the background for disabled icons and
    ''' the gradient start of an opened main-bar item.
    ''' </summary>
    Public Property SideBarColorA() As Color
        Get
            Return mclrSideBarA
        End Get
        Set(ByVal Value As Color)
            mclrSideBarA = Value
        End Set
    End Property

    Public Property SideBarColorB() As Color
        Get
            Return mclrSideBarB
        End Get
        Set(ByVal Value As Color)
            mclrSideBarB = Value
        End Set
    End Property

    Public Overloads Property BackColor() As Color
        Get
            Return mclrBackColor
        End Get
        Set(ByVal Value As Color)
            mclrBackColor = Value
        End Set
    End Property

    Public Overloads Property ForeColor() As Color
        Get
            Return mclrForeColor
        End Get
        Set(ByVal Value As Color)
            mclrForeColor = Value
        End Set
    End Property

    Public Property SeparatorColor() As Color
        Get
            Return mclrSeparatorColor
        End Get
        Set(ByVal Value As Color)
            mclrSeparatorColor = Value
        End Set
    End Property

    Public Property SelectColorA() As Color
        Get
            Return mclrSelectA
        End Get
        Set(ByVal Value As Color)
            mclrSelectA = Value
        End Set
    End Property

    Public Property SelectColorB() As Color
        Get
            Return mclrSelectB
        End Get
        Set(ByVal Value As Color)
            mclrSelectB = Value
        End Set
    End Property

    Public Property SelectColor() As Color
        Get
            Return mclrSelectColor
        End Get
        Set(ByVal Value As Color)
            mclrSelectColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the given Font reference as is; it is used for every measurement and every string
    ''' drawn.
    ''' </summary>
    Public Overloads Property Font() As Font
        Get
            Return mFont
        End Get
        Set(ByVal Value As Font)
            mFont = Value
        End Set
    End Property

    ''' <summary>
    ''' Only affects enabled, unselected sub-menu items that have an icon.
    ''' </summary>
    Public Property DrawHazyIcons() As Boolean
        Get
            Return mblnDrawHazyIcons
        End Get
        Set(ByVal Value As Boolean)
            mblnDrawHazyIcons = Value
        End Set
    End Property

    ''' <summary>
    ''' Only affects enabled, selected sub-menu items that have an icon.
    ''' </summary>
    Public Property DrawIconShadow() As Boolean
        Get
            Return mblnDrawIconShadow
        End Get
        Set(ByVal Value As Boolean)
            mblnDrawIconShadow = Value
        End Set
    End Property

    ' ################ PUBLIC ################

    ' ################ PRIVATE ###############
    Private Sub SetMenuStyles()

        ' -> Check each style and Apply it
        Select Case mmsMenuStyle
            ' Each case replaces all drawing fields with one preset's values.
            Case MenuStyles.msNormal : Me.SetStyleNormal()
            Case MenuStyles.msXpBlue : Me.SetStyleXpBlue()
            Case MenuStyles.msXpOlive : Me.SetStyleXpOlive()
            Case MenuStyles.msXpSilver : Me.SetStyleXpSilver()
            Case MenuStyles.msModern1 : Me.SetStyleModern1()
            Case MenuStyles.msModern2 : Me.SetStyleModern2()
            Case MenuStyles.msModern3 : Me.SetStyleModern3()
            Case MenuStyles.msModern4 : Me.SetStyleModern4()
            Case MenuStyles.msModern5 : Me.SetStyleModern5()
            ' msUser runs nothing, so the current field values stay in effect.
            Case MenuStyles.msUser
        End Select
    End Sub

    ''' <summary>
    ''' Builds the string that MeasureMenuItem measures for items with a shortcut: the label, a tab,
    ''' then the shortcut text.
    ''' </summary>
    Private Function GetMenuItemText(ByVal mi As MenuItem) As String
        ' -> return menuitemtext + TAB + menuitemshortcut
        Dim r As String = mi.Text
        If (mi.ShowShortcut) And CBool(mi.Shortcut) Then
            ' The Shortcut value is cast to Keys so that the Keys type converter can turn the key
            ' combination into display text.
            Dim k As Keys = CType(mi.Shortcut, Keys)
            r = r & vbTab & TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(k)
        End If
        Return r
    End Function

    ''' <summary>
    ''' Returns an empty string when the item shows no shortcut or its shortcut is Shortcut.None.
    ''' </summary>
    Private Function GetMenuItemShortCut(ByVal mi As MenuItem) As String
        ' -> return menuitemshortcut
        Dim r As String = ""
        If (mi.ShowShortcut) And CBool(mi.Shortcut) Then
            Dim k As Keys = CType(mi.Shortcut, Keys)
            r = TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(k)
        End If
        Return r

    End Function

    ''' <summary>
    ''' Builds a silhouette used as a shadow. It works on a new Bitmap copy, so the caller's image
    ''' is not changed, and the caller must dispose the result.
    ''' </summary>
    Private Function GetGreyIcon(ByVal img As Image) As Image
        ' -> Get the Bitmap of image
        Dim b As New Bitmap(img)

        Dim x As Integer
        Dim y As Integer

        ' -> initialize color
        Dim clr As Color

        ' -> turn all opaque colors to gray
        For x = b.Width - 1 To 0 Step -1
            For y = b.Height - 1 To 0 Step -1
                clr = b.GetPixel(x, y)
                ' Only fully opaque pixels (alpha 255) become grey; partly transparent and
                ' transparent pixels keep their color, so soft edges are not part of the shadow.
                If clr.A = 255 Then b.SetPixel(x, y, Color.Gray)
            Next
        Next

        ' -> return shadow image
        Return b
    End Function
    ''' <summary>
    ''' Returns a faded copy of the icon for unselected items; the caller's image is not changed,
    ''' and the caller must dispose the result.
    ''' </summary>
    Private Function GetHazyIcon(ByVal img As Image) As Image
        ' -> Get the Bitmap of image
        Dim b As New Bitmap(img)

        Dim x As Integer
        Dim y As Integer

        ' -> initialize color
        Dim clr As Color

        ' -> make all opaque colors semi-transparent
        For x = b.Width - 1 To 0 Step -1
            For y = b.Height - 1 To 0 Step -1
                clr = b.GetPixel(x, y)
                ' Fully opaque pixels keep their RGB value but get alpha 150, so the background
                ' shows through; pixels that are already partly transparent are left as they are.
                If clr.A = 255 Then b.SetPixel(x, y, Color.FromArgb(150, clr))
            Next
        Next

        ' -> return hazy image
        Return b
    End Function
    ' ################ PRIVATE ###############

    ' ###### Style Colors ######

#Region " Style Normal "
    ''' <summary>
    ''' These values match the field initializers, so msNormal restores the state the object starts
    ''' with.
    ''' </summary>
    Private Sub SetStyleNormal()
        mintSideBarWidth = 23
        mclrSideBarA = SystemColors.Control
        mclrSideBarB = SystemColors.Control
        mclrBackColor = Color.White
        mclrForeColor = SystemColors.ControlText
        mclrSeparatorColor = SystemColors.ControlDark
        mclrSelectA = Color.FromArgb(70, SystemColors.Highlight)
        mclrSelectB = Color.FromArgb(70, SystemColors.Highlight)

        mclrSelectColor = SystemColors.Highlight
        mFont = New Font("Tahoma", 10.5, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style XP Blue "
    ''' <summary>
    ''' Selection colors A and B are identical here, so the selection gradient paints as a flat
    ''' fill.
    ''' </summary>
    Private Sub SetStyleXpBlue()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 227, 239, 255)
        mclrSideBarB = Color.FromArgb(255, 141, 178, 230)
        mclrBackColor = Color.FromArgb(255, 246, 246, 246)

        mclrForeColor = SystemColors.ControlText
        mclrSeparatorColor = Color.FromArgb(255, 106, 140, 203)
        mclrSelectA = Color.FromArgb(255, 255, 238, 194)
        mclrSelectB = Color.FromArgb(255, 255, 238, 194)

        mclrSelectColor = Color.FromArgb(255, 0, 45, 150)
        mFont = New Font("Tahoma", 10.5, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style XP Olive "
    ''' <summary>
    ''' As in the other XP presets, the two selection colors are equal, giving a flat highlight.
    ''' </summary>
    Private Sub SetStyleXpOlive()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 255, 255, 237)
        mclrSideBarB = Color.FromArgb(255, 186, 201, 148)
        mclrBackColor = Color.FromArgb(255, 244, 244, 238)
        mclrForeColor = SystemColors.ControlText
        mclrSeparatorColor = Color.FromArgb(255, 96, 128, 88)
        mclrSelectA = Color.FromArgb(255, 255, 238, 194)

        mclrSelectB = Color.FromArgb(255, 255, 238, 194)
        mclrSelectColor = Color.FromArgb(255, 63, 93, 56)
        mFont = New Font("Tahoma", 10.5, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style XP Silver "
    ''' <summary>
    ''' BackColor is opaque white here, the same value the field initializer gives.
    ''' </summary>
    Private Sub SetStyleXpSilver()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 246, 246, 253)
        mclrSideBarB = Color.FromArgb(255, 159, 157, 185)
        mclrBackColor = Color.FromArgb(255, 255, 255, 255)
        mclrForeColor = SystemColors.ControlText
        mclrSeparatorColor = Color.FromArgb(255, 110, 109, 143)
        mclrSelectA = Color.FromArgb(255, 255, 238, 194)
        mclrSelectB = Color.FromArgb(255, 255, 238, 194)
        mclrSelectColor = Color.FromArgb(255, 75, 75, 111)
        mFont = New Font("Tahoma", 10.5, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style Modern 1 "
    ''' <summary>
    ''' The selection gradient reuses the two sidebar colors, so highlighted items match the sidebar
    ''' band.
    ''' </summary>
    Private Sub SetStyleModern1()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 227, 239, 255)
        mclrSideBarB = Color.FromArgb(255, 141, 178, 230)
        mclrBackColor = Color.FromArgb(255, 246, 246, 246)

        mclrForeColor = Color.FromArgb(255, 32, 64, 128)
        mclrSeparatorColor = Color.FromArgb(255, 106, 140, 203)
        mclrSelectA = Color.FromArgb(255, 227, 239, 255)
        mclrSelectB = Color.FromArgb(255, 141, 178, 230)

        mclrSelectColor = Color.FromArgb(255, 0, 0, 128)
        mFont = New Font("Tahoma", 10.5, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style Modern 2 "
    ''' <summary>
    ''' Unlike the XP presets, selection colors A and B differ here, so highlights are drawn as a
    ''' horizontal gradient.
    ''' </summary>
    Private Sub SetStyleModern2()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 227, 239, 255)
        mclrSideBarB = Color.FromArgb(255, 141, 178, 230)
        mclrBackColor = Color.FromArgb(255, 246, 246, 246)

        mclrForeColor = Color.FromArgb(255, 32, 64, 128)
        mclrSeparatorColor = Color.FromArgb(255, 106, 140, 203)
        mclrSelectA = Color.FromArgb(255, 255, 238, 194)
        mclrSelectB = Color.FromArgb(255, 255, 125, 39)

        mclrSelectColor = Color.FromArgb(255, 0, 0, 128)
        mFont = New Font("Tahoma", 10.5, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style Modern 3 "
    ''' <summary>
    ''' The smaller font (9) is used with the same item height of 22, so text sits with more
    ''' vertical space around it.
    ''' </summary>
    Private Sub SetStyleModern3()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 246, 246, 246)
        mclrSideBarB = Color.FromArgb(255, 2, 56, 148)
        mclrBackColor = Color.FromArgb(255, 246, 246, 246)

        mclrForeColor = Color.FromArgb(255, 2, 56, 148)
        mclrSeparatorColor = Color.FromArgb(255, 2, 56, 148)
        mclrSelectA = Color.FromArgb(255, 246, 246, 255)
        ' Alpha 100 makes the right end of the selection gradient partly transparent over the item
        ' background.
        mclrSelectB = Color.FromArgb(100, 2, 56, 148)

        mclrSelectColor = Color.FromArgb(255, 0, 0, 128)
        mFont = New Font("Tahoma", 9, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style Modern 4 "
    ''' <summary>
    ''' Text here uses ForeColor on a colored BackColor; disabled text still uses the system
    ''' ControlDark brush.
    ''' </summary>
    Private Sub SetStyleModern4()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 246, 246, 246)
        mclrSideBarB = Color.FromArgb(255, 2, 56, 148)
        mclrBackColor = Color.FromArgb(255, 68, 98, 156)

        mclrForeColor = Color.FromArgb(255, 247, 247, 247)
        mclrSeparatorColor = Color.FromArgb(255, 2, 56, 148)
        mclrSelectA = Color.FromArgb(255, 246, 246, 255)
        mclrSelectB = Color.FromArgb(100, 2, 56, 148)

        ' The selection border color equals SideBarColorA in this preset.
        mclrSelectColor = Color.FromArgb(255, 246, 246, 246)
        mFont = New Font("Tahoma", 9, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

#Region " Style Modern 5 "
    ''' <summary>
    ''' Structured like Modern 3, with its own colors and a separator color that differs from
    ''' ForeColor.
    ''' </summary>
    Private Sub SetStyleModern5()
        mintSideBarWidth = 23
        mclrSideBarA = Color.FromArgb(255, 246, 246, 246)
        mclrSideBarB = Color.FromArgb(255, 10, 36, 106)
        mclrBackColor = Color.FromArgb(255, 255, 255, 255)

        mclrForeColor = Color.FromArgb(255, 10, 36, 106)
        mclrSeparatorColor = Color.FromArgb(255, 2, 56, 148)
        mclrSelectA = Color.FromArgb(255, 246, 246, 246)
        mclrSelectB = Color.FromArgb(100, 10, 36, 106)

        mclrSelectColor = Color.FromArgb(255, 10, 36, 106)
        mFont = New Font("Tahoma", 9, FontStyle.Regular)
        mblnDrawHazyIcons = True
        mblnDrawIconShadow = True
        mintMenuItemHeight = 22
        mintMenuSeparatorHeight = 3
    End Sub
#End Region

End Class
End Namespace
