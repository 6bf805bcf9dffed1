' Builds the fixed contents of four help navigation trees (index, articles, videos and glossary),
' which are TreeView controls held in modControlArrays, with one Friend Sub per tree. Each Sub
' adds top-level group nodes, hangs topic nodes under them and sometimes a third level, sets icon
' indexes and Tag values, expands every group and finally selects the first top-level node. The
' three module fields are shared cursors that every Sub reuses, and each Sub reassigns them before
' reading them, so the Subs can run in any order. Nothing clears a tree first, so each Sub expects
' its TreeView to be empty, and a repeated call appends a second copy of every group.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Module modHelpTrees
    ''' <summary>
    ''' Cursor for the third tree level, the children of the node in Nodx. Only the Print, Tools and
    ''' Yardage Calculator branches of the index tree write to it, and its value after a Sub returns
    ''' is just the last third-level node that was added.
    ''' </summary>
    Private Nodx2 As TreeNode
    ''' <summary>
    ''' Cursor for the second tree level. It is overwritten by each topic added under RootNode, so
    ''' after a branch's children are added, the next assignment moves it back to a sibling of that
    ''' branch rather than nesting deeper.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Cursor for the current top-level group. Every group block reassigns it from Nodes.Add on the
    ''' tree itself, which is what keeps each new letter or category at the top level instead of
    ''' under the previous group.
    ''' </summary>
    Private RootNode As TreeNode

#Region "Index Tree"

    ''' <summary>
    ''' Fills tvIndex with alphabetical letter groups, each holding topic names, and nests a third
    ''' level under Print, Tools and Yardage Calculator. It must run after modControlArrays.tvIndex
    ''' refers to a live control, because the first Add call on a Nothing reference throws a
    ''' NullReferenceException before any node exists.
    ''' </summary>
    Friend Sub SetIndexTree()
        ' Nodes.Add(text) creates the node, appends it after any existing top-level nodes and
        ' returns it. Insertion order is therefore display order unless the control itself sorts.
        RootNode = modControlArrays.tvIndex.Nodes.Add("A")
        ' Top-level nodes carry their own caption as Tag ("A" here), so a group header can be told
        ' apart by Tag from an ordinary topic, whose Tag stays Nothing unless a branch below sets
        ' one.
        RootNode.Tag = "A"
        ' ImageIndex 0 is used for every letter header in this tree, and topic nodes use 1.
        ' Setting SelectedImageIndex to the same value keeps the icon unchanged when the node is
        ' selected.
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        ' A plain topic takes ImageIndex 1 and gets no Tag, so a handler that reads this node sees
        ' only its Text, here "Activation".
        Nodx = RootNode.Nodes.Add("Activation")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Articles")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        ' ExpandAll opens the group together with any nested branches, and EnsureVisible scrolls
        ' to the header. Doing this per group leaves every group open and the view scrolled to the
        ' latest one until the final selection at the end of the Sub.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("B")
        ' Each letter block repeats the same four-step header pattern. Only letters that have
        ' topics get a header, so the sequence jumps, for example from "I" straight to "M",
        ' skipping J, K and L.
        RootNode.Tag = "B"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Back Up Data")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("C")
        RootNode.Tag = "C"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' A letter with a single topic still gets its own header and its own ExpandAll and
        ' EnsureVisible pair. No group is ever created without at least one child.
        Nodx = RootNode.Nodes.Add("Create Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("D")
        RootNode.Tag = "D"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Design Settings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("E")
        RootNode.Tag = "E"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Edit Image")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("F")
        RootNode.Tag = "F"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Finish Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' A second topic under the same letter simply reuses Nodx. The earlier "Finish Patterns"
        ' node keeps its place because the TreeNodeCollection, not the variable, owns it.
        Nodx = RootNode.Nodes.Add("Full Screen")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("G")
        RootNode.Tag = "G"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Guide Sheets")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("H")
        RootNode.Tag = "H"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Home Screen")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("I")
        RootNode.Tag = "I"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Item Descriptions")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("M")
        ' "M" directly follows "I" because the letters between them have no index topics. Both
        ' topics under it are plain second-level nodes.
        RootNode.Tag = "M"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Measurements")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Move Program")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("O")
        RootNode.Tag = "O"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Open Image")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("P")
        RootNode.Tag = "P"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' "Print" becomes the parent of a third level, so it stays referenced in Nodx while all of
        ' its children are added through Nodx2. Reassigning Nodx before the last child would
        ' attach the remaining children to the wrong parent.
        Nodx = RootNode.Nodes.Add("Print")
        ' Image 3 is used only by this parent node and image 2 by its children, which gives the
        ' Print branch icons that differ from every other index topic.
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' Every node in the Print branch, the parent included, carries the same Tag "PRN". A node
        ' therefore reveals that it belongs to this branch through its Tag alone, whether it is
        ' the parent or a child.
        Nodx.Tag = "PRN"
        ' Nodx.Nodes.Add places the child under "Print" rather than under the letter header. All
        ' seventeen children below follow this pattern, each with image 2 and Tag "PRN".
        Nodx2 = Nodx.Nodes.Add("All to Black")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Assembling the Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Custom Paper Sizes")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Default Print Settings")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Flip Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Line Width")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Middle Mouse Button")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Page Numbering")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("PDF Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Pop Up Menu")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Printer Setup")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Registration Marks")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Reprint Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Rotate Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Scale Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        ' "Select Patterns" comes before "Select Pages" only because it is added first. The tree
        ' shows the order of the Add calls, not alphabetical order.
        Nodx2 = Nodx.Nodes.Add("Select Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Select Pages")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"
        Nodx2 = Nodx.Nodes.Add("Update Preview")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        ' Assigning Nodx from RootNode.Nodes here ends the Print branch. "Print Summary" becomes a
        ' sibling of "Print" under "P", with image 1 and no Tag, so it does not share the "PRN"
        ' marker.
        Nodx = RootNode.Nodes.Add("Print Summary")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("S")
        RootNode.Tag = "S"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' The "S" group holds four plain topics, each reusing Nodx in turn. None of them gets a
        ' Tag or a third level.
        Nodx = RootNode.Nodes.Add("Save")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Sewing Help")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Style Summary")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("System Settings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("T")
        RootNode.Tag = "T"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Test Garment")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' "Tools" is a branch parent like "Print", but its styling differs: it has a separate
        ' selected image and a Tag that names only the parent.
        Nodx = RootNode.Nodes.Add("Tools")
        Nodx.ImageIndex = 1
        ' ImageIndex 1 with SelectedImageIndex 2 means this node's icon switches from image 1 to
        ' image 2 when it is selected, unlike most nodes in the tree, whose two indexes match.
        Nodx.SelectedImageIndex = 2
        ' Only the "Tools" parent is tagged. Its six children below keep Tag Nothing, so unlike
        ' the Print branch, a Tools child cannot be recognised by Tag and is identified only by
        ' its Text.
        Nodx.Tag = "Tools"
        ' The children of "Tools" use image 1 for both states, so they look like ordinary topics
        ' even though they sit one level deeper.
        Nodx2 = Nodx.Nodes.Add("Copy Image")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 1
        Nodx2 = Nodx.Nodes.Add("Flip Image")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 1
        Nodx2 = Nodx.Nodes.Add("Rotate Image")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 1
        Nodx2 = Nodx.Nodes.Add("Scale Image")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 1
        Nodx2 = Nodx.Nodes.Add("Group")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 1
        Nodx2 = Nodx.Nodes.Add("Ungroup")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("U")
        RootNode.Tag = "U"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Units")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Updates")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("V")
        RootNode.Tag = "V"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("View Menu")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        '########################
        RootNode = modControlArrays.tvIndex.Nodes.Add("Y")
        RootNode.Tag = "Y"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' "Yardage Calculator" opens the third branch of the tree. Both the parent and its eight
        ' children use image 1 normally and image 2 when selected.
        Nodx = RootNode.Nodes.Add("Yardage Calculator")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        ' Like "PRN" in the Print branch, "YC" is set on the parent and on every child below, so
        ' any node in this branch can be matched by the Tag "YC".
        Nodx.Tag = "YC"
        ' Each layout topic is added under Nodx, the calculator node, through Nodx2. Nodx is not
        ' reassigned before the "Z" group starts, so all eight children stay in this branch.
        Nodx2 = Nodx.Nodes.Add("Create Layout")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Layout Setup")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Placement Tools")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Calculate Yardage")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Print Layout")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Save Layout")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Open Layout")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"
        Nodx2 = Nodx.Nodes.Add("Reprint Layout")
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "YC"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '########################

        RootNode = modControlArrays.tvIndex.Nodes.Add("Z")
        ' The last letter group of the index. After it, the Sub stops adding nodes and only sets
        ' the selection.
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("Zoom All")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Zoom Window")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nodes.Item(0) is the first header added, "A", so after all the scrolling the selection
        ' returns to the top. In WinForms, setting SelectedNode raises the control's BeforeSelect
        ' and AfterSelect events, so any selection handler runs once here during the build.
        modControlArrays.tvIndex.SelectedNode = modControlArrays.tvIndex.Nodes.Item(0)
    End Sub

#End Region

#Region "Articles Tree"
    ''' <summary>
    ''' Fills tvArticles with three category groups ("General", "Projects" and "Tutorials"), each
    ''' with five articles, using the same header and topic pattern as the index tree. No article
    ''' has a third level or a Tag.
    ''' </summary>
    Friend Sub SetArticlesTree()
        RootNode = modControlArrays.tvArticles.Nodes.Add("General")
        ' As in the index tree, a category header's Tag is its own caption, here a whole word
        ' rather than a letter.
        RootNode.Tag = "General"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        ' Article nodes use image 1 with no Tag. Their Text is the only value that distinguishes
        ' one article from another.
        Nodx = RootNode.Nodes.Add("Frequently Asked Questions")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Our Sewing Friends")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Why Sewing Software 1")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Why Sewing Software 2")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("BrivoMex Products")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' Expanding each category as it is built leaves all three open. The final EnsureVisible,
        ' for "Tutorials", is the last scroll before the selection resets.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvArticles.Nodes.Add("Projects")
        RootNode.Tag = "Projects"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Bridge Tote")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Bucket Bag")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Evening Wrap")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Quilt Block Tote")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Shoulder Bag")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvArticles.Nodes.Add("Tutorials")
        RootNode.Tag = "Tutorials"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        ' "Custom Paper Sizes" also appears as a child of "Print" in the index tree. The two are
        ' separate nodes in separate controls and share only their Text.
        Nodx = RootNode.Nodes.Add("Custom Paper Sizes")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Editing Digital Photos")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Installing a PDF Driver")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Printing to PDF")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("Projecting Your Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        ' Selecting Nodes.Item(0) picks "General", the first category added, and raises the tree's
        ' selection events once, just as in the index tree.
        modControlArrays.tvArticles.SelectedNode = modControlArrays.tvArticles.Nodes.Item(0)

    End Sub
#End Region

#Region "Videos"

    ''' <summary>
    ''' Fills tvVideos with one root and three video entries. Unlike the other trees, its Tags are
    ''' integers rather than strings, and it uses its own image indexes.
    ''' </summary>
    Friend Sub SetVideosTree()
        RootNode = modControlArrays.tvVideos.Nodes.Add("BrivoMex")
        ' Tag is an Object, so the integer 1 is stored boxed. Code that compares it with a string
        ' would need a conversion, because the other trees store strings.
        RootNode.Tag = 1
        ' The root uses image 7 and each video uses image 6. These indexes are higher than any
        ' used by the other three trees in this module.
        RootNode.ImageIndex = 7
        RootNode.SelectedImageIndex = 7

        Nodx = RootNode.Nodes.Add("Welcome")
        Nodx.ImageIndex = 6
        Nodx.SelectedImageIndex = 6
        ' The first video's Tag is 1, the same value as the root's Tag. A handler that reads only
        ' the Tag cannot tell the root from "Welcome" without also checking the node's level or
        ' Text.
        Nodx.Tag = 1
        Nodx = RootNode.Nodes.Add("PatternMaster")
        Nodx.ImageIndex = 6
        Nodx.SelectedImageIndex = 6
        ' The Tags run 1, 2, 3 in Add order. A new video added at the end would follow on with 4,
        ' and inserting one in the middle would shift the numbering expected by whatever reads
        ' these Tags.
        Nodx.Tag = 2
        Nodx = RootNode.Nodes.Add("Cameo")
        Nodx.ImageIndex = 6
        Nodx.SelectedImageIndex = 6
        Nodx.Tag = 3
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' The root is the only top-level node, so Nodes.Item(0) selects it, not the first video.
        modControlArrays.tvVideos.SelectedNode = modControlArrays.tvVideos.Nodes.Item(0)

    End Sub

#End Region

#Region "Glossary"

    ''' <summary>
    ''' Fills tvGlossary with letter groups of sewing terms. The nodes follow the index tree's
    ''' pattern: headers use image 0 with the letter as Tag, and terms use image 1 with no Tag.
    ''' There is no third level.
    ''' </summary>
    Friend Sub SetGlossaryTree()
        RootNode = modControlArrays.tvGlossary.Nodes.Add("A")
        RootNode.Tag = "A"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' Terms are added in lowercase as they should appear. Their Text is the only data a term
        ' node carries.
        Nodx = RootNode.Nodes.Add("armscye")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("armscye markings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("B")
        RootNode.Tag = "B"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("back stitch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("ball point needles")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("bar tack")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("basting stitches")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' Within a letter, order is purely the Add order. For example, "bias grainline" is shown
        ' before "bias binding", and "boning" before "blunting", because that is how the calls are
        ' arranged.
        Nodx = RootNode.Nodes.Add("bias grainline")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("bias binding")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("blind hem")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("boning")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("blunting")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' "buttonholes" is the last child under "B". RootNode still points to the "B" header, so
        ' the ExpandAll and EnsureVisible calls that follow act on that group.
        Nodx = RootNode.Nodes.Add("buttonholes")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("C")
        RootNode.Tag = "C"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("casing")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("catch stitch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("clean finish")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("clipping seams")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("cutting line")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("D")
        RootNode.Tag = "D"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("darts")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("dart tucks")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("dart equivalents")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("directional stitching")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("E")
        RootNode.Tag = "E"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("ease")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("ease stitching")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("edge stitching")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("F")
        RootNode.Tag = "F"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("facing")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("foldline")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("fusible")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("G")
        RootNode.Tag = "G"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("gathering")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("godet")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("gored seam")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("grading seams")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("grain")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("grainline")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("H")
        RootNode.Tag = "H"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("hem")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' Variants of a term are written as "term - variant" (for example "hem - folded"), which
        ' keeps them next to their base term only as long as they are added right after it.
        Nodx = RootNode.Nodes.Add("hem - folded")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("hem - clean finish")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("hem - shirt tail")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("I")
        RootNode.Tag = "I"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("inseam")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("interfacing")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("interlining")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' "K" follows "I" because no glossary term here starts with J. Single-term letters such as
        ' "K", "L" and "O" still get a full header and expand step.
        RootNode = modControlArrays.tvGlossary.Nodes.Add("K")
        RootNode.Tag = "K"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("kick pleat")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("L")
        RootNode.Tag = "L"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("lining")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("M")
        RootNode.Tag = "M"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("marking methods")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("marking symbols")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("miter")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("N")
        RootNode.Tag = "N"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("nap")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("non woven fabrics")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("notching seams")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("O")
        RootNode.Tag = "O"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("overlock stitch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("P")
        RootNode.Tag = "P"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("placket")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' "pivot" is added after "placket", so the two appear in that order even though it is not
        ' alphabetical.
        Nodx = RootNode.Nodes.Add("pivot")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("pleats")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("pleats - box")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("pleats - inverted")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("pleats - knife")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("pleats - trouser")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("pressing")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("princess seams")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("R")
        RootNode.Tag = "R"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("raw edge")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("reinforcement stitches")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' An abbreviation in parentheses is part of the node's Text, so any lookup by Text has to
        ' include it, for example "right side (RS)".
        Nodx = RootNode.Nodes.Add("right side (RS)")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("S")
        RootNode.Tag = "S"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("seam allowance")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("seam finishes")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("seam line")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("seams - flat-felled")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("seams - french")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("seams - mock flat-felled")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' "sleeve markings" is placed before "selvage" and "serging" because of the Add order.
        ' Moving entries changes only where they are shown.
        Nodx = RootNode.Nodes.Add("sleeve markings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("selvage")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("serging")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("slip stitch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("stay stitching")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("stitch in the ditch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("stitch length")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("stitch width")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("T")
        RootNode.Tag = "T"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("tailor tacks")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("top stitch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("trimming seams")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("tucks")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = modControlArrays.tvGlossary.Nodes.Add("U")
        RootNode.Tag = "U"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("understitching")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("universal needles")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' "W" follows "U" because the glossary has no "V" term, and "W" holds a single entry.
        RootNode = modControlArrays.tvGlossary.Nodes.Add("W")
        RootNode.Tag = "W"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("wrong side (WS)")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' The last glossary group, "Z", gathers the zipper variants and the zig zag stitch, seven
        ' terms in all.
        RootNode = modControlArrays.tvGlossary.Nodes.Add("Z")
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        Nodx = RootNode.Nodes.Add("zig zag stitch")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("zippers - centered")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("zippers - exposed")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("zippers - fly")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("zippers - invisible")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("zippers - lapped")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx = RootNode.Nodes.Add("zippers - separating")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        ' This is the final expand. After it, EnsureVisible has left the view scrolled to the "Z"
        ' group until the selection below moves it.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selecting Nodes.Item(0) picks the "A" header, the first glossary group added, and raises
        ' the selection events once, as the other three Subs do.
        modControlArrays.tvGlossary.SelectedNode = modControlArrays.tvGlossary.Nodes.Item(0)

    End Sub

#End Region

End Module
