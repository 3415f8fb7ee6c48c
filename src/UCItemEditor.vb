' Edits a menu system visually: a tree of item nodes, each drawn as a small panel on panDraw, is
' built from the flat, indentation-numbered item list of a CLMMenuSystem. The user edits the tree
' by clicking, hovering, deleting and drag-and-drop, and the tree is written back in full after
' every change. Init and RecurseItems turn the flat list into the tree and give each submenu a
' trailing placeholder node that becomes a new item when clicked. Each node computes its own
' position and size on demand from its parent and siblings: top-level items form a horizontal bar,
' first-level children a dropdown below it, and deeper ones fly out to the right. Edits push an
' undo state on the menu's kernel, re-lay out the tree through RefreshTree and end in
' RaiseNeedsRefreshEvent, which clears the menu system, appends the items again from the tree and
' raises NeedsRefresh.
Imports LMHypKernelWrp11
Imports LMHypMenuSystemWRP11

Public Class UCItemEditor

    ''' <summary>
    ''' The menu system being edited; Init sets it, and both the undo pushes and the full rewrite in
    ''' CommitItemsToMenuSystem go through it.
    ''' </summary>
    Private m_menu As CLMMenuSystem = Nothing
    ''' <summary>
    ''' The node last clicked, which is the selection; Paint fills it red and CollapseBranch keeps
    ''' its branch open. It is set to Nothing after a delete.
    ''' </summary>
    Public mis_edit As MIstruct = Nothing
    ''' <summary>
    ''' The node under the mouse; MouseEnter sets it and MouseLeave clears it. It shows the delete
    ''' button and keeps its branch expanded.
    ''' </summary>
    Public mis_over As MIstruct = Nothing
    ''' <summary>
    ''' The scrolling panel hosting this control; ReajustScrollbars uses its size as the minimum
    ''' size, and MouseUp scrolls it.
    ''' </summary>
    Public m_container As Panel = Nothing
    ''' <summary>
    ''' Localized strings from this assembly; Paint takes the placeholder label RES_ADD from here.
    ''' </summary>
    Public ResMan As System.Resources.ResourceManager = New System.Resources.ResourceManager("LMWebCreatorMenuSystemRes11.strings", Me.GetType().Assembly)

    ''' <summary>
    ''' Raised through RaiseSelectionChanged, because the nested node class cannot raise this
    ''' class's events directly.
    ''' </summary>
    Friend Event SelectionChanged(ByRef oldsel As MIstruct, ByRef newsel As MIstruct)
    Friend Event NeedsRefresh()

    ''' <summary>
    ''' One node of the edited menu tree; every node except the root owns a panel on the drawing
    ''' panel, lays itself out from its parent and siblings, and handles its own mouse and drag
    ''' events.
    ''' </summary>
    Class MIstruct

        ''' <summary>
        ''' Shared by all nodes, so there is one tree at a time, and Init replaces it. The root has
        ''' no panel and an empty itemID.
        ''' </summary>
        Public Shared root As MIstruct
        Dim m_editor As UCItemEditor
        Public m_mainpanel As System.Windows.Forms.Panel
        Public WithEvents m_panel As Panel
        ''' <summary>
        ''' Offscreen graphics from a 1x1 bitmap, so WMIN can measure text outside a paint event.
        ''' </summary>
        Dim m_g As Graphics = Graphics.FromImage(New Bitmap(1, 1))

        Public caption As String
        Public itemID As String
        ''' <summary>
        ''' True for a placeholder node, which Init and MouseUp put at the end of submenus. A
        ''' placeholder paints the add label, becomes a real item when clicked, and is skipped by
        ''' CommitBranch.
        ''' </summary>
        Public bidon As Boolean
        ''' <summary>
        ''' A private copy of the item's branch, filled in the constructor and copied back into the
        ''' new item on commit.
        ''' </summary>
        Public branch As CLMBranch = New CLMBranch
        Public parent As MIstruct
        ''' <summary>
        ''' Child nodes in display order, held in a 1-based VB Collection; in a tree built by Init,
        ''' the last entry of each list is a placeholder.
        ''' </summary>
        Public children As New Collection()

        ''' <summary>
        ''' mouseDown and mouseDownAt record a press for MouseMove's drag threshold and for the
        ''' pressed look of the delete button; dragOver makes Paint show the insertion marker
        ''' instead of the highlight.
        ''' </summary>
        Private mouseDown As Boolean = False
        Private mouseDownAt As Point
        Private dragOver As Boolean = False

        ''' <summary>
        ''' Depth-first search below rendu for the node whose ID is idToCut. The first match is
        ''' removed from its parent's children and returned with its subtree attached, or Nothing
        ''' comes back if no node matches. Returning right after Remove keeps the stale loop bound
        ''' harmless.
        ''' </summary>
        Private Function CutItem(ByRef rendu As MIstruct, ByVal idToCut As String) As MIstruct

            Dim i As Integer, mi As MIstruct

            For i = 1 To rendu.children.Count
                mi = rendu.children.Item(i)
                If mi.itemID = idToCut Then
                    rendu.children.Remove(i)
                    Return mi
                End If

                Dim retVal As MIstruct
                retVal = CutItem(mi, idToCut)
                If Not retVal Is Nothing Then
                    Return retVal
                End If
            Next i

            Return Nothing

        End Function

        ''' <summary>
        ''' Tries MenuItem1, MenuItem2 and so on, and returns the first name not used anywhere in
        ''' the tree; if MenuItem1 and MenuItem2 are taken, it returns MenuItem3.
        ''' </summary>
        Public Function GenerateID() As String

            Dim i As Integer = 1
            Do
                GenerateID = "MenuItem" & i
                i = i + 1
            Loop While ItemExists(root, GenerateID)

        End Function

        ''' <summary>
        ''' True if r itself or any of its descendants has this id.
        ''' </summary>
        Public Function ItemExists(ByVal r As MIstruct, ByVal id As String) As Boolean

            If r.itemID = id Then
                Return True
            Else
                For Each ob As MIstruct In r.children
                    If ItemExists(ob, id) Then
                        Return True
                    End If
                Next ob
                Return False
            End If

        End Function

        ''' <summary>
        ''' When mi is Nothing, the node is a placeholder; otherwise the caption, the logical name
        ''' and a copy of the branch are taken from the item.
        ''' </summary>
        Public Sub New(ByRef editor As UCItemEditor, ByVal pan As System.Windows.Forms.Panel, ByVal par As MIstruct, ByRef mi As CLMMenuSystemItem)

            Me.m_mainpanel = pan
            If mi Is Nothing Then
                caption = ""
                itemID = ""
                bidon = True
            Else
                caption = mi.CaptionNormal
                itemID = mi.LogicalName
                Dim miBranch As CLMBranch
                mi.GetBranch(miBranch)
                miBranch.CopyTo(branch)
                bidon = False
            End If

            '-- On ne peut pas avoir de parent le point d'entrée du treeview
            parent = par
            m_editor = editor
            ' Init builds the root before storing it in root, so while root is still Nothing the
            ' new node gets no panel; every other node gets a panel on the main panel.
            If Not (Me Is root) And Not (root Is Nothing) Then
                'Création du panel de représentation
                m_panel = New Panel
                m_panel.AllowDrop = True
                ' Only top-level panels start visible; submenus appear when their parent is
                ' hovered or selected.
                If parent Is root Then
                    m_panel.Visible = True
                    m_panel.BringToFront()
                Else
                    m_panel.Visible = False
                End If
                m_mainpanel.Controls.Add(m_panel)
                m_panel.Dock = DockStyle.None
                Invalidate()
            End If

        End Sub

        ''' <summary>
        ''' Counts the ancestors between this node and the root: 0 for a top-level item, 1 in its
        ''' dropdown, 2 in a flyout from that, and -1 for the root.
        ''' </summary>
        Public Function Indentation() As Integer

            If parent Is Nothing Then
                Return -1
            Else
                Dim i As Integer = 0
                Dim mi As MIstruct = parent
                While Not (mi Is root)
                    i = i + 1
                    mi = mi.parent
                End While
                Return i
            End If

        End Function

        ''' <summary>
        ''' Top-level items sit side by side starting at x=3, so with earlier siblings 80 and 100
        ''' wide, the third item starts at 183. Dropdown items align with their top-level parent,
        ''' and deeper items start at the parent's right edge.
        ''' </summary>
        Public Function X() As Integer

            If parent Is Nothing Then
                Return 0
            Else
                Dim xx As Integer = 3
                If parent Is root Then
                    Dim mi As MIstruct
                    For Each mi In root.children
                        If mi Is Me Then Exit For
                        xx = xx + mi.W
                    Next mi
                Else
                    Select Case Indentation()
                        Case 1
                            xx = parent.X
                        Case Is > 1
                            xx = parent.X + parent.W
                    End Select
                End If
                Return xx
            End If

        End Function

        ''' <summary>
        ''' Top-level items sit at y=3. The first child of a top-level item sits right below it, at
        ''' 3+20=23, while a deeper first child lines up with its parent. Every other child sits
        ''' below its previous sibling, so the second dropdown entry is at 43.
        ''' </summary>
        Public Function Y() As Integer

            If parent Is root Then
                Return 3
            Else
                If parent Is Nothing Then
                    Return 0
                Else
                    If parent.children.Count = 0 Then
                    Else

                        If parent.parent Is root Then
                            If parent.children.Item(1) Is Me Then
                                Return parent.Y() + parent.H()
                            End If
                        Else
                            If parent.children.Item(1) Is Me Then
                                Return parent.Y()
                            End If
                        End If

                        Dim i As Integer
                        For i = 1 To parent.children.Count
                            If parent.children.Item(i) Is Me Then
                                ' Here i is at least 2, because the first child has already
                                ' returned above.
                                Dim miF As MIstruct = parent.children.Item(i - 1)
                                Return miF.Y() + miF.H()
                            End If
                        Next i

                    End If
                End If
            End If

        End Function

        ''' <summary>
        ''' Minimum width of this node alone: placeholders are at least 75 wide, and items in a
        ''' top-level dropdown are at least as wide as their top-level parent. Real items must also
        ''' fit the bold caption, or the itemID when the caption is empty, plus 30 px, so a 50 px
        ''' caption gives 80.
        ''' </summary>
        Public Function WMIN() As Integer

            Dim minW As Integer = 0
            If bidon Then minW = 75
            If Not (parent Is Nothing) Then
                If parent.parent Is root Then
                    If parent.W() > minW Then minW = parent.W
                End If
            End If
            ' Placeholders return before any text is measured, so their width never depends on
            ' text.
            If bidon Then Return minW
            Dim capt As String = caption
            If caption = "" Then capt = itemID
            Dim textW As Integer
            Using boldFont As New Font(m_mainpanel.Font, FontStyle.Bold)
                textW = m_g.MeasureString(capt, boldFont, 0).Width + 30
            End Using
            If textW > minW Then minW = textW
            Return minW

        End Function

        ''' <summary>
        ''' Top-level items keep their own minimum width. Every other node takes the largest WMIN
        ''' among its siblings, so each dropdown or flyout column has a single width; the root
        ''' yields 0.
        ''' </summary>
        Public Function W() As Integer

            Dim maxW As Integer = WMIN()
            If parent Is root Then
                Return maxW
            Else
                If parent Is Nothing Then
                    Return 0
                Else

                    If Not (parent Is root) Then
                        For Each mi As MIstruct In parent.children
                            If Not mi Is Me Then
                                If (mi.WMIN() > maxW) Then maxW = mi.WMIN()
                            End If
                        Next mi
                    End If

                    Return maxW
                End If
            End If

        End Function

        Public Function H() As Integer

            ' Every row is 20 px high, which Y and the scroll extent rely on.
            Return 20

        End Function

        ''' <summary>
        ''' Moves, sizes and repaints this node's panel from a layout computed afresh from the tree;
        ''' the root, which has no panel, is skipped.
        ''' </summary>
        Public Sub Invalidate()

            If Not m_panel Is Nothing Then
                m_panel.Left = X()
                m_panel.Top = Y()
                m_panel.Width = W()
                m_panel.Height = H()
                m_panel.Invalidate()
            End If

        End Sub

        ''' <summary>
        ''' The dragged item, found by the itemID carried as text, is cut from wherever it is and
        ''' inserted just before this node in this node's list, taking its subtree with it.
        ''' </summary>
        Private Sub m_panel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles m_panel.DragDrop

            If e.AllowedEffect <> DragDropEffects.Move Then Exit Sub
            If Not e.Data.GetDataPresent(DataFormats.Text, False) Then Exit Sub

            '-- On déplace l'item sous son nouveau parent
            '2 étapes

            Dim kernel As CLMKernel
            m_editor.m_menu.GetKernel(kernel)
            ' The undo state is pushed before the tree changes, so one undo step restores the
            ' whole move.
            kernel.PushUndoModifyObject(m_editor.m_menu, False)

            Dim moving As MIstruct = CutItem(root, e.Data.GetData(DataFormats.Text))
            If moving Is Nothing Then
                MsgBox("Item is nothing???")
            ElseIf moving.itemID <> e.Data.GetData(DataFormats.Text) Then
                MsgBox("Item does not match??? expected: " & itemID & " but got: " & e.Data.GetData(DataFormats.Text))
            End If

            ' Rebuilding the list puts the moved node before this node; if the node came from this
            ' same list, CutItem has already removed it, so it is not added twice.
            Dim temp As Collection = New Collection()
            For Each mi As MIstruct In parent.children
                'si on a créé un objet sous lui-même, on le gère (l'infini est commun en maths)
                If mi.itemID = itemID Then
                    temp.Add(moving)
                    moving.parent = parent
                End If
                temp.Add(mi)
            Next mi
            parent.children = temp

            'On refresh tous les menus
            m_editor.RefreshTree(root)

            ' The siblings are re-laid out and shown, because the order and widths of the list
            ' have changed.
            dragOver = False
            For Each mi As MIstruct In parent.children
                mi.Invalidate()
                mi.m_panel.Visible = True
                mi.m_panel.BringToFront()
            Next mi

            ' Writes the new order back to the menu system.
            m_editor.RaiseNeedsRefreshEvent()

        End Sub

        ''' <summary>
        ''' Accepts only a move of text data, and refuses it when the dragged id is this node or any
        ''' ancestor below the root, since dropping an item into its own subtree would cut away the
        ''' target. Hovering during a drag also expands this node, as MouseEnter does.
        ''' </summary>
        Private Sub m_panel_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles m_panel.DragEnter

            ' The drop stays refused unless every check below passes.
            e.Effect = DragDropEffects.None
            Me.m_panel_MouseEnter(sender, Nothing)

            If e.AllowedEffect <> DragDropEffects.Move Then Exit Sub
            If Not e.Data.GetDataPresent(DataFormats.Text, False) Then Exit Sub

            '-- Sanity check n°1: on ne se collapse pas soi-même
            Dim mi As MIstruct = Me
            ' Walks from this node up to, but not including, the root.
            Do
                If mi.itemID = e.Data.GetData(DataFormats.Text, False) Then Exit Sub
                mi = mi.parent
            Loop Until mi Is root

            '-- ok
            e.Effect = DragDropEffects.Move
            Me.dragOver = True
            Me.m_panel.Invalidate()

        End Sub

        ''' <summary>
        ''' Undoes the hover and clears the insertion marker when a drag moves on without dropping.
        ''' </summary>
        Private Sub m_panel_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_panel.DragLeave

            Me.m_panel_MouseLeave(sender, Nothing)
            dragOver = False
            Me.m_panel.Invalidate()

        End Sub

        Private Sub m_panel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_panel.MouseDown

            ' Kept for MouseMove's drag threshold, and drawn by Paint as a pressed delete button.
            mouseDown = True
            mouseDownAt = e.Location
            m_panel.Invalidate()

        End Sub

        ''' <summary>
        ''' Hovering hides every branch that holds neither the hovered nor the selected node, then
        ''' shows this node's children, so the submenu under the mouse opens.
        ''' </summary>
        Private Sub m_panel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_panel.MouseEnter

            m_editor.mis_over = Me
            m_panel.Invalidate()

            '-- Expand all - check if we want to expand our children
            Collapsebranch(MIstruct.root, False)
            For Each mi As MIstruct In Me.children
                mi.m_panel.Visible = True
                mi.m_panel.BringToFront()
                mi.Invalidate()
            Next mi

        End Sub

        Private Sub m_panel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_panel.MouseLeave

            ' Clearing mouseDown cancels a pending drag when the pointer leaves the panel.
            m_editor.mis_over = Nothing
            m_panel.Invalidate()
            mouseDown = False

        End Sub

        ''' <summary>
        ''' Hides submenus from the bottom up. The function returns True when this node or a
        ''' descendant is hovered or selected (ignored when force is True), or when the node is
        ''' top-level. A node whose subtree holds neither gets its direct children hidden. Because
        ''' top-level items always report True, the menu bar itself is never hidden, and with force
        ''' every dropdown is hidden.
        ''' </summary>
        Public Shared Function CollapseBranch(ByVal item As MIstruct, ByVal force As Boolean) As Boolean

            '-- children? en priorité! sans ça le collapse se fait de haut en bas ==> inutile
            Dim isHighlighted As Boolean = (item.m_editor.mis_over Is item Or item.m_editor.mis_edit Is item) And Not force
            For Each mi As MIstruct In item.children
                If CollapseBranch(mi, force) Then isHighlighted = True
            Next mi

            If isHighlighted = False Then
                For Each mi As MIstruct In item.children
                    mi.m_panel.Visible = False
                Next mi
            End If

            If item.parent Is root Then isHighlighted = True
            Return isHighlighted

        End Function

        ''' <summary>
        ''' Tests the current screen mouse position against the 18 px strip at the panel's right
        ''' edge, which is where Paint draws the delete button.
        ''' </summary>
        Private Function InsideDeleteButton() As Boolean

            Dim mpt As Point = m_panel.PointToScreen(New Point(m_panel.Width - 18, 0))

            If Control.MousePosition.X >= mpt.X And Control.MousePosition.X <= mpt.X + 18 _
                And Control.MousePosition.Y >= mpt.Y And Control.MousePosition.Y <= mpt.Y + m_panel.Height Then
                Return True
            End If
            Return False

        End Function

        ''' <summary>
        ''' Hides every descendant panel recursively; the nodes themselves stay in the tree.
        ''' </summary>
        Public Sub FlushChildren()

            For Each mi As MIstruct In children
                mi.m_panel.Visible = False
                mi.FlushChildren()
            Next mi

        End Sub

        Private Sub m_panel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_panel.MouseMove

            ' A move with the button held past the system's drag size starts a drag; a smaller one
            ' stays a click. Placeholders cannot be dragged. The itemID as text is what DragEnter
            ' and DragDrop check. The drag ends with the button's release, which MouseUp then never
            ' sees, so the press is over once the drag starts.
            If mouseDown AndAlso Not bidon AndAlso (Math.Abs(e.X - mouseDownAt.X) > SystemInformation.DragSize.Width \ 2 OrElse Math.Abs(e.Y - mouseDownAt.Y) > SystemInformation.DragSize.Height \ 2) Then

                mouseDown = False
                Dim dobj As New DataObject()
                dobj.SetData(DataFormats.Text, False, itemID)
                m_panel.DoDragDrop(dobj, DragDropEffects.Move)

            End If

        End Sub

        ''' <summary>
        ''' Releasing the button deletes the item, turns a placeholder into an item, or selects the
        ''' node; each path ends by committing to the menu system.
        ''' </summary>
        Private Sub m_panel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_panel.MouseUp

            Dim kernel As CLMKernel
            m_editor.m_menu.GetKernel(kernel)
            mouseDown = False

            ' Delete path, taken when a real item's button is released over its delete button. The
            ' node and its subtree leave the tree, their panels are hidden, the selection is
            ' cleared, and the menu system is rewritten without them.
            If Not bidon And InsideDeleteButton() Then
                kernel.PushUndoModifyObject(m_editor.m_menu, False)
                Dim i As Integer
                For i = 1 To parent.children.Count
                    If parent.children.Item(i) Is Me Then
                        parent.children.Remove(i)
                        Exit For
                    End If
                Next
                FlushChildren()
                m_panel.Visible = False
                m_editor.mis_edit = Nothing
                m_editor.RaiseSelectionChanged(Nothing, Nothing)
                m_editor.RefreshTree(MIstruct.root)
                m_editor.ReajustScrollbars()
                m_editor.RaiseNeedsRefreshEvent()
                Exit Sub
            End If

            ' A clicked placeholder becomes a real item with a fresh MenuItemN id. A new
            ' placeholder is then appended to the same list, so the list still ends in one. If the
            ' item has no children, an empty-submenu placeholder is added so it can grow a
            ' submenu. The code then falls through to select the item.
            If bidon Then
                kernel.PushUndoModifyObject(m_editor.m_menu, False)
                bidon = False
                itemID = GenerateID()
                Invalidate()
                Dim placeholder As New MIstruct(m_editor, m_editor.panDraw, parent, Nothing)
                parent.children.Add(placeholder)
                placeholder.Invalidate()
                placeholder.m_panel.Visible = True
                placeholder.m_panel.BringToFront()
                If children.Count = 0 Then
                    placeholder = New MIstruct(m_editor, m_editor.panDraw, Me, Nothing)
                    children.Add(placeholder)
                    placeholder.Invalidate()
                    placeholder.m_panel.Visible = True
                    placeholder.m_panel.BringToFront()
                End If
                ' Widths across the whole list may change, so every sibling is re-laid out and
                ' shown.
                Dim i As Integer
                For i = 1 To parent.children.Count
                    Dim mi As MIstruct = parent.children.Item(i)
                    mi.Invalidate()
                    mi.m_panel.Visible = True
                    mi.m_panel.BringToFront()
                Next
            End If

            ' Selection path: the previous selection is repainted and its branch collapsed, then
            ' the tree collapses down to the new selection's branch.
            Dim ex As MIstruct = m_editor.mis_edit
            m_editor.mis_edit = Me

            m_panel.Invalidate()
            If Not ex Is Nothing Then
                ex.Invalidate()
                CollapseBranch(ex, False)
            End If
            CollapseBranch(root, False)

            m_editor.RefreshTree(MIstruct.root)
            m_editor.RaiseSelectionChanged(ex, m_editor.mis_edit)

            'on scroll pour voir l'objet sélectionné
            Dim s0 As Drawing.Size = m_editor.Size
            ' The size and scroll position are captured before ReajustScrollbars, so the control's
            ' growth can be measured afterwards.
            Dim p As System.Drawing.Point = m_editor.m_container.AutoScrollPosition
            m_editor.ReajustScrollbars()
            Dim dw As Integer, dh As Integer
            dw = m_editor.Width - s0.Width
            dh = m_editor.Height - s0.Height
            ' Only growth counts; a shrink gives 0.
            If dw < 0 Then dw = 0
            If dh < 0 Then dh = 0
            ' AutoScrollPosition reads back negative offsets but is set with positive ones, hence
            ' the negation. Growth in width scrolls toward the right and keeps the vertical
            ' offset; otherwise, growth in height scrolls down and keeps the horizontal offset.
            If dw > 0 Then
                m_editor.m_container.AutoScrollPosition = New System.Drawing.Point(m_editor.Width, -p.Y)
            Else
                If dh > 0 Then m_editor.m_container.AutoScrollPosition = New System.Drawing.Point(-p.X, m_editor.Height)
            End If
            m_editor.RaiseNeedsRefreshEvent()

        End Sub

        ''' <summary>
        ''' Draws the node. Hovered or selected nodes get a highlight fill, red when selected,
        ''' unless a drag is over them. Placeholders get a frame with the add label; real items get
        ''' the bold caption, or the itemID when the caption is empty. The submenu arrow, drag
        ''' marker and delete button are drawn on top.
        ''' </summary>
        Private Sub m_panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles m_panel.Paint

            Dim g As Graphics = e.Graphics

            g.FillRectangle(System.Drawing.SystemBrushes.Control, 0, 0, m_panel.Width, m_panel.Height)
            Dim bck As Brush = SystemBrushes.Highlight
            Dim Black As Brush = Brushes.Black

            Dim rclient As Rectangle = New Rectangle(1, 1, m_panel.Width - 2, m_panel.Height - 2)
            If m_editor.mis_edit Is Me Then bck = Brushes.Red
            If (m_editor.mis_edit Is Me Or m_editor.mis_over Is Me) And Not dragOver Then Black = SystemBrushes.HighlightText
            ' Placeholders get an inset highlight, so their dotted frame stays visible around it.
            If bidon Then rclient = New Rectangle(5, 5, m_panel.Width - 10, m_panel.Height - 10)
            If (m_editor.mis_edit Is Me Or m_editor.mis_over Is Me) And Not dragOver Then g.FillRectangle(bck, rclient)

            If bidon Then
                ControlPaint.DrawFocusRectangle(g, New Rectangle(3, 3, m_panel.Width - 6, m_panel.Height - 6))
                g.DrawString(m_editor.ResMan.GetString("RES_ADD"), New Font(m_panel.Font, FontStyle.Regular), Black, 10, 3)
            Else
                If caption = "" Then
                    g.DrawString(itemID, New Font(m_panel.Font, FontStyle.Bold), Black, 3, 3)
                Else
                    g.DrawString(caption, New Font(m_panel.Font, FontStyle.Bold), Black, 3, 3)
                End If
            End If

            ' More than one child means at least one real item besides the trailing placeholder,
            ' so a small right-pointing triangle marks a submenu; top-level items skip it because
            ' their dropdown opens below them.
            If Not parent Is root And children.Count > 1 Then
                '-- reorganisation
                Dim pen As System.Drawing.Pen
                If m_editor.mis_edit Is Me Or m_editor.mis_over Is Me Then
                    pen = SystemPens.HighlightText
                Else
                    pen = Pens.Black
                End If
                g.DrawLine(pen, m_panel.Width - 6, 7, m_panel.Width - 6, 11)
                g.DrawLine(pen, m_panel.Width - 5, 8, m_panel.Width - 5, 10)
                g.DrawLine(pen, m_panel.Width - 6, 9, m_panel.Width - 4, 9)
            End If

            ' Marks where DragDrop will insert: a vertical bar on the left edge in the horizontal
            ' top bar, and a horizontal bar along the top in vertical lists.
            If dragOver Then
                Dim pen As System.Drawing.Pen = Pens.Black
                If parent Is root Then
                    g.DrawLine(pen, 0, 1, 5, 1)
                    g.DrawLine(pen, 1, 2, 4, 2)
                    g.DrawLine(pen, 2, 3, 3, 3)
                    g.DrawLine(pen, 2, m_panel.Height - 4, 3, m_panel.Height - 4)
                    g.DrawLine(pen, 1, m_panel.Height - 3, 4, m_panel.Height - 3)
                    g.DrawLine(pen, 0, m_panel.Height - 2, 5, m_panel.Height - 2)
                    g.DrawLine(pen, 2, 1, 2, m_panel.Height - 2)
                    g.DrawLine(pen, 3, 1, 3, m_panel.Height - 2)
                Else
                    g.DrawLine(pen, 1, 0, 1, 5)
                    g.DrawLine(pen, 2, 1, 2, 4)
                    g.DrawLine(pen, 3, 2, 3, 3)
                    g.DrawLine(pen, m_panel.Width - 4, 2, m_panel.Width - 4, 3)
                    g.DrawLine(pen, m_panel.Width - 3, 1, m_panel.Width - 3, 4)
                    g.DrawLine(pen, m_panel.Width - 2, 0, m_panel.Width - 2, 5)
                    g.DrawLine(pen, 1, 2, m_panel.Width - 2, 2)
                    g.DrawLine(pen, 1, 3, m_panel.Width - 2, 3)
                End If
            End If

            ' The delete button appears only on a hovered real item. It looks pressed while the
            ' button is held inside it, using the same hit test as InsideDeleteButton.
            If Not bidon And m_editor.mis_over Is Me And Not dragOver Then
                Dim rc As New Rectangle(m_panel.Width - 18, 2, 16, m_panel.Height - 4)
                g.FillRectangle(System.Drawing.SystemBrushes.Control, rc)
                If InsideDeleteButton() And mouseDown Then
                    ControlPaint.DrawBorder(g, rc, SystemColors.ControlLightLight, ButtonBorderStyle.Inset)
                    g.DrawString("X", New Font("MS Sans Serif", 8, FontStyle.Bold, GraphicsUnit.Point), Brushes.Red, m_panel.Width - 16, 4)
                Else
                    ControlPaint.DrawBorder(g, rc, SystemColors.ControlLightLight, ButtonBorderStyle.Outset)
                    g.DrawString("X", New Font("MS Sans Serif", 8, FontStyle.Bold, GraphicsUnit.Point), Brushes.Red, m_panel.Width - 17, 3)
                End If
            End If

        End Sub

    End Class

    ''' <summary>
    ''' Builds the tree from the menu system. An empty menu gets a single top-level placeholder;
    ''' otherwise RecurseItems reads the flat list and a placeholder is appended to the top bar.
    ''' </summary>
    Public Sub Init(ByVal menu As CLMMenuSystem, ByVal container As Panel)

        m_menu = menu
        m_container = container
        Dim nbItems As Integer, rendu As Integer = 0
        m_menu.GetMenuSystemItemsCount(nbItems)
        MIstruct.root = New MIstruct(Me, panDraw, Nothing, Nothing)

        If nbItems = 0 Then
            MIstruct.root.children.Add(New MIstruct(Me, panDraw, MIstruct.root, Nothing))
        Else
            RecurseItems(rendu, nbItems, 0, MIstruct.root)
            If MIstruct.root.children.Count > 0 Then
                MIstruct.root.children.Add(New MIstruct(Me, panDraw, MIstruct.root, Nothing))
            End If
            ReajustScrollbars()
        End If

    End Sub

    ''' <summary>
    ''' Reads items starting at index rendu, which is passed by reference across the recursion, and
    ''' turns the flat indentation list into children of parent, ending each submenu with a
    ''' placeholder. For example, A(0), B(1), C(0) gives A holding B and a placeholder, B holding a
    ''' placeholder, and C holding a placeholder, with A and C under parent.
    ''' </summary>
    Private Sub RecurseItems(ByRef rendu As Integer, ByVal count As Integer, ByVal curindent As Integer, ByVal parent As MIstruct)

        Dim mi As CLMMenuSystemItem
        m_menu.GetMenuSystemItem(rendu, mi)
ReadItem:
        Dim miMS As New MIstruct(Me, panDraw, parent, mi)
        parent.children.Add(miMS)
        rendu = rendu + 1
NextItem:
        If rendu < count Then
            'on est sensé avoir un item bidon entre temps
            m_menu.GetMenuSystemItem(rendu, mi)
            ' A sibling at the same level closes the current item's submenu with a placeholder
            ' before the next item is read.
            If mi.Indentation = curindent Then
                miMS.children.Add(New MIstruct(Me, panDraw, miMS, Nothing))
                GoTo ReadItem
            ElseIf mi.Indentation > curindent Then
                ' A deeper item starts this item's submenu; after the recursion returns, the next
                ' item is checked again at NextItem.
                RecurseItems(rendu, count, curindent + 1, miMS)
            Else
                ' A shallower item ends this level; CloseSubmenu closes the current item's submenu
                ' before returning to the caller.
                GoTo CloseSubmenu
            End If
            ' The recursion has advanced rendu, so the item at that index is fetched again before
            ' its level is compared.
            GoTo NextItem
        End If

CloseSubmenu:
        ' Reached when the list or the level ends, so every real item ends up with a placeholder
        ' as its last child.
        miMS.children.Add(New MIstruct(Me, panDraw, miMS, Nothing))

    End Sub

    ''' <summary>
    ''' Re-lays out every node's panel depth first, with this control's layout suspended around each
    ''' level.
    ''' </summary>
    Public Sub RefreshTree(ByVal root As MIstruct)

        SuspendLayout()
        root.Invalidate()
        Dim mi As MIstruct
        For Each mi In root.children
            RefreshTree(mi)
        Next mi
        ResumeLayout()

    End Sub

    ''' <summary>
    ''' Replaces the menu system's contents: all items are removed by always removing index 0, then
    ''' the tree is appended again starting at indent -1, so top-level items get indentation 0.
    ''' </summary>
    Public Sub CommitItemsToMenuSystem()

        Dim rendu As Integer, nbItems As Integer
        m_menu.GetMenuSystemItemsCount(nbItems)
        For rendu = 1 To nbItems
            m_menu.RemoveMenuSystemItem(0)
        Next
        CommitBranch(MIstruct.root, -1)

    End Sub

    ''' <summary>
    ''' Appends each real node before its children, which restores the indentation-ordered flat list
    ''' that Init reads. RelPos is 1 for the first entry of a list and 2 for the entry just before
    ''' the last, which is the last real item when the list ends in a placeholder; all others get 0.
    ''' A single real item gets 1, because the first test wins.
    ''' </summary>
    Public Sub CommitBranch(ByVal mi As MIstruct, ByVal indent As Integer)

        If indent <> -1 And Not mi.bidon Then
            Dim newMI As CLMMenuSystemItem
            m_menu.AppendMenuSystemItem(newMI)
            newMI.LogicalName = mi.itemID
            newMI.CaptionNormal = mi.caption
            newMI.Indentation = indent
            If mi.parent.children(1) Is mi Then
                newMI.RelPos = 1
            ElseIf mi.parent.children(mi.parent.children.Count - 1) Is mi Then
                newMI.RelPos = 2
            Else
                newMI.RelPos = 0
            End If
            Dim newBranch As CLMBranch
            newMI.GetBranch(newBranch)
            mi.branch.CopyTo(newBranch)
        End If
        For Each om As MIstruct In mi.children
            CommitBranch(om, (indent + 1))
        Next

    End Sub

    Public Sub RaiseSelectionChanged(ByRef oldsel As MIstruct, ByRef newsel As MIstruct)
        RaiseEvent SelectionChanged(oldsel, newsel)
    End Sub

    ''' <summary>
    ''' Grows this control to cover every node plus a 7 px margin, never smaller than the container,
    ''' so the container's scrollbars reach the whole menu.
    ''' </summary>
    Public Sub ReajustScrollbars()
        Dim r As Point = RecurseFindBottomRight(MIstruct.root, 0, 0)
        MinimumSize = m_container.Size
        Size = New Point(r.X + 7, r.Y + 7)
    End Sub

    ''' <summary>
    ''' Returns the largest right and bottom edges over the subtree; the root, which has no panel,
    ''' contributes x 0 and a bottom of 20.
    ''' </summary>
    Public Function RecurseFindBottomRight(ByVal root As MIstruct, ByVal curX As Integer, _
                                            ByVal curY As Integer) As Point

        If root.X() + root.W() > curX Then curX = root.X() + root.W()
        If root.Y() + root.H() > curY Then curY = root.Y() + root.H()
        Dim mi As MIstruct
        For Each mi In root.children
            Dim r As Point = RecurseFindBottomRight(mi, curX, curY)
            If r.X > curX Then curX = r.X
            If r.Y > curY Then curY = r.Y
        Next
        Return New Point(curX, curY)

    End Function

    Private Sub panDraw_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles panDraw.MouseEnter

    End Sub

    ''' <summary>
    ''' Every edit ends here: the tree is written back in full, the menu system recalculates its
    ''' size, and then NeedsRefresh is raised.
    ''' </summary>
    Public Sub RaiseNeedsRefreshEvent()

        Me.CommitItemsToMenuSystem()
        Me.m_menu.RecalcWH()
        RaiseEvent NeedsRefresh()
    End Sub

End Class
