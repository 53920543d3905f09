''' <summary>
''' Loads a table of objects and attributes, lets the user mark negative examples, then walks the
''' table's concepts and uses the accepted ones to classify a new object by its attributes. Button1
''' parses the file into objects_attributes, Button9 fills objects_positivity, and Button22 seeds
''' galois_lattice(0) with every object and calls bordat. bordat stores concepts that pass validity
''' in processed and their intents in PROPER. Button23 collects the distinct names in PROPER into
''' attrs, and Button28 counts the user's checked attributes among them against the theta
''' thresholds. Each step reads the shared fields filled by the one before, so the buttons must run
''' in that order.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Upper bound for both dimensions of objects_attributes and for objects_positivity and attrs,
    ''' so each has indexes 0 to 100 (101 slots).
    ''' </summary>
    Const max_limit As Integer = 100

    ''' <summary>
    ''' A concept is kept as two space-separated name lists: objects is the extent (names from
    ''' column 0 of the table) and attributes is the intent (names from row 0). The containment
    ''' helpers ignore order, but the Collection keys in bordat and DAKOTA_CLOSURE use the exact
    ''' string.
    ''' </summary>
    Structure concept
        Dim objects As String
        Dim attributes As String
        Dim suns_indexes As String
    End Structure
    ''' <summary>
    ''' Pairs an object name with its label; Button9 fills entry i from row i of objects_attributes,
    ''' so entry 0 holds the header's first cell and entries 1 onward hold the objects.
    ''' </summary>
    Structure object_positivity
        Dim positivity As Boolean
        Dim object_name As String
    End Structure

    Dim stop_flag As Boolean
    ''' <summary>
    ''' The loaded table: row 0 holds attribute names in columns 1 onward, and each later row holds
    ''' an object name in column 0 followed by its values. Every check in this form treats a cell
    ''' equal to "0" as attribute absent, and any other text, including an empty cell, as present.
    ''' </summary>
    Dim objects_attributes(max_limit, max_limit) As String
    ''' <summary>
    ''' alpha is the least number of positive objects an extent needs to be valid, and bita is the
    ''' most negatives it may hold and still be solid; see validity.
    ''' </summary>
    Dim alpha As Integer
    Dim bita As Integer
    ''' <summary>
    ''' Thresholds Button28 applies to the count of proper attributes a new object has: below
    ''' TITA_BITA it is rejected, above TITA_ALPHA it is accepted, and anything between is
    ''' undecided.
    ''' </summary>
    Dim TITA_ALPHA As Integer
    Dim TITA_BITA As Integer
    Dim ai_temp As String = ""
    ''' <summary>
    ''' Holds the intent string of every concept bordat accepted as valid and solid; Button23 turns
    ''' these strings into the set of proper attribute names.
    ''' </summary>
    Dim PROPER As New Collection
    Dim objects_positivity(max_limit) As object_positivity
    ''' <summary>
    ''' Set by Button1. objects_num is the row index of the first empty line reached, so the data
    ''' rows are 1 to objects_num - 1. attributes_num is the highest column index written on the
    ''' last parsed line, which equals the attribute count when each row has a name and one value
    ''' per attribute.
    ''' </summary>
    Dim objects_num As Integer
    Dim attributes_num As Integer

    ''' <summary>
    ''' galois_lattice(0) holds the starting concept of all objects. processed receives accepted
    ''' concepts from index 1 upward, and processed_before scans every slot, so the array's size
    ''' sets the cost of each check.
    ''' </summary>
    Public galois_lattice(500000) As concept
    Dim processed(500000) As concept

    'This loop clear @ processed lattice from any values
    'it will be used for every user choices ..

    Public Sub init_program()
        ' The stack is shared with bordat, DAKOTA_CLOSURE and get1closure_beta; emptying it here
        ' keeps a new run from popping subsets left by an earlier one.
        stk.Clear()

        stop_flag = False
        ' Unused slots end up as empty strings that split to a single blank token, so
        ' concept_contains_concept(processed(i), c) is True for such a slot only when c has no
        ' names at all.
        For i As Integer = 0 To 500000
            galois_lattice(i).attributes = ""
            galois_lattice(i).objects = ""
            galois_lattice(i).suns_indexes = ""

            processed(i).attributes = ""
            processed(i).objects = ""
            processed(i).suns_indexes = ""

        Next


    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Select()
        ' These assignments convert the text implicitly, so non-numeric text in any of the four
        ' boxes throws on load; the button handlers read the same boxes again later.
        alpha = Me.TextBox1.Text
        bita = Me.TextBox2.Text
        TITA_ALPHA = Me.TextBox4.Text
        TITA_BITA = Me.TextBox5.Text
    End Sub

    ''' <summary>
    ''' True when every nonblank name in b.objects occurs in a.objects. Names are compared whole, so
    ''' "o1" does not count as present in "o10". An empty b is contained in anything. a.objects must
    ''' not be Nothing, which is why init_program has to run before any search.
    ''' </summary>
    Public Function concept_contains_concept(ByVal a As concept, ByVal b As concept) As Boolean


        Dim ans As Boolean = True
        Dim tmp() As String
        tmp = Split(b.objects, " ")

        Dim i As Integer

        For i = 0 To UBound(tmp)

            If tmp(i).Trim <> "" Then

                ' a.objects is split again for every name of b, so the cost grows with the number
                ' of names in b times the number of tokens in a.
                If Not included(Split(a.objects, " "), tmp(i)) Then
                    ans = False
                    Exit For
                End If

            End If


        Next

        Return ans

    End Function

    Public Function concepts_equality(ByVal a As concept, ByVal b As concept) As Boolean

        ' And, not AndAlso, evaluates both containments. Two extents are equal when each name of
        ' one appears in the other, so "o2 o1" equals "o1 o2" and repeated names do not matter.
        Return concept_contains_concept(a, b) And concept_contains_concept(b, a)

    End Function

    ''' <summary>
    ''' Scans the whole processed array, filled or not, and stops at the first match. For a mode
    ''' other than 0 or 1 the result is never assigned, so the Boolean default False is returned.
    ''' </summary>
    Public Function processed_before(ByVal c As concept, ByVal mode As Integer) As Boolean

        'mode=0 ===> check strings equality 
        'mode=1 ===> check concept containment

        Dim i As Integer

        If mode = 0 Then

            processed_before = False

            For i = 0 To UBound(processed)

                If concepts_equality(processed(i), c) Then

                    processed_before = True
                    Exit For

                End If

            Next


        End If


        ' Mode 1 asks whether c's extent lies inside some stored extent; bordat uses this mode, so
        ' a concept inside an already accepted extent is not graded or printed again.
        If mode = 1 Then

            processed_before = False

            For i = 0 To UBound(processed)

                If concept_contains_concept(processed(i), c) Then

                    processed_before = True
                    Exit For

                End If

            Next


        End If


    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' alpha and bita convert implicitly and throw on non-numeric text, while Val returns the
        ' leading number of the theta boxes, or 0, without throwing.
        alpha = Me.TextBox1.Text
        bita = Me.TextBox2.Text
        TITA_ALPHA = Val(Me.TextBox4.Text)
        TITA_BITA = Val(Me.TextBox5.Text)
        Me.CheckedListBox1.Items.Clear()

        Dim i, j As Integer

        Dim s As String
        Dim txt_len As Int16
        Dim dlg As New OpenFileDialog()

        Dim y, col As Integer
        Dim w
        y = UBound(objects_attributes)
        col = UBound(objects_attributes, 2)


        ' Clears the whole table first, so values from an earlier file cannot remain in rows or
        ' columns the new file does not reach.
        For i = 0 To y
            For j = 0 To col
                objects_attributes(i, j) = ""
            Next
        Next

        dlg.InitialDirectory = "c:\"
        dlg.Filter = "txt files (*.rtf)|*.rtf|All files (*.*)|*.*"
        ' FilterIndex 2 selects the second filter, All files; LoadFile still reads the file as
        ' rich text, and a failure goes to err.
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True

        If dlg.ShowDialog() = DialogResult.OK Then

            ' From here on, any runtime error in the load or the parse jumps to err.
            On Error GoTo err

            RichTextBox1.LoadFile(dlg.FileName)
            objects_num = 0

            On Error GoTo err

            txt_len = RichTextBox1.TextLength


            ' objects_num is assigned before the empty-line check, so when the loop exits there it
            ' holds that empty line's index.
            For i = 0 To txt_len

                'calculate excluded objects

                objects_num = i

                s = RichTextBox1.Lines(i)

                If String.IsNullOrEmpty(s) Then
                    Exit For
                End If

                ' Blank tokens from repeated spaces are skipped, so j counts only real tokens: the
                ' line "o1  1 0" fills columns 0, 1 and 2 and sets attributes_num to 2.
                w = Split(s, " ")

                y = UBound(w)
                j = 0

                For col = 0 To y

                    If w(col).ToString.Trim <> "" Then
                        objects_attributes(i, j) = w(col).ToString.Trim
                        attributes_num = j
                        j += 1
                    End If


                Next


            Next

            'WRITE OBJECTS IN LIST FOR CHOOSING + OR - VALUES FOR EACH ...
            For i = 1 To objects_num - 1

                ' Row 0 is the header, so the list shows data rows 1 to objects_num - 1; list
                ' index k therefore corresponds to table row k + 1, which Button9 relies on.
                Me.CheckedListBox1.Items.Add(objects_attributes(i, 0))

            Next

            MsgBox("data was successfully supplied .. check objects positivity please")

            Me.Button9.Visible = True
            ' Exit Sub keeps the success path from falling through into the error label below.
            Exit Sub


err:
            MsgBox(Err.Description)
            MsgBox("only data can be imported from RTF text files format !!")

        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Re-reads all four thresholds without reloading data, so they can change between runs;
        ' the next bordat run and Button28 use the new values.
        alpha = Me.TextBox1.Text
        bita = Me.TextBox2.Text

        TITA_ALPHA = Val(Me.TextBox4.Text)
        TITA_BITA = Val(Me.TextBox5.Text)

        MsgBox("NEW ALPHA , BETA VALUES ARE : " + alpha.ToString + " , " + bita.ToString + _
       "  NEW THETA-ALPHA , THETA-BETA VALUES ARE : " + TITA_ALPHA.ToString + " , " + TITA_BITA.ToString)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckedListBox1_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged

    End Sub


    Public Sub collect_concept(ByVal attr As String, ByVal c As concept)

    End Sub

    Public Function is_concept(ByVal c As concept) As Boolean

        ' c is ByVal, so this changes only the local copy. The trailing space makes Split return
        ' an extra empty token, so a blank header cell, such as a column past the last name,
        ' matches it below instead of failing the concept.
        c.attributes = c.attributes + " "

        Dim s As String
        Dim attr() As String

        Dim objs() As String
        objs = Split(c.objects, " ")
        Dim i, j, k As Integer
        Dim att_found As Boolean

        attr = Split(c.attributes, " ")

        Dim attr_ub As Integer = UBound(attr)

        is_concept = True

        ' Tests that the intent is closed: for each attribute column where no object of the extent
        ' has "0", the header name must appear in c.attributes, or the result is False. Example:
        ' both o1 and o2 have 1 under b, extent "o1 o2", attributes "a" gives False.
        For k = 1 To attributes_num + 1

            s = objects_attributes(0, k)

            att_found = True


            For i = 0 To UBound(objs)
                'note that this loop works over available objects_num of objects
                'now i want to check for this attribute appearance in all obj not found in my objs list

                For j = 1 To objects_num
                    ' On a match the GoTo keeps j at that row, so check_cell reads this object's
                    ' value in column k.
                    If objs(i).Trim = objects_attributes(j, 0).Trim Then

                        GoTo check_cell
                    End If
                Next

check_cell:
                If objects_attributes(j, k).Trim = "0" Then
                    att_found = False
                    Exit For
                End If

            Next

            If att_found Then

                For p As Integer = 0 To attr_ub
                    If attr(p).Trim = s.Trim Then GoTo nxt_att
                Next
                is_concept = False
                Exit For

            End If

nxt_att:

        Next

    End Function

    ''' <summary>
    ''' Counts positives and negatives among the extent's names by looking each one up in
    ''' objects_positivity, where every matching entry counts, then grades the extent. The three
    ''' branches below cover every case, so one of the three strings is always returned.
    ''' </summary>
    Public Function validity(ByVal c As concept) As String

        'VALIDITY 
        'first SOLID ( not filled yet ) 
        'second SOME INTERESTING VALUES FOR IS_CONCEPT ()

        Dim i, j, k As Integer
        Dim cnt_positive As Short, cnt_negative As Short

        validity = ""

        cnt_positive = 0
        cnt_negative = 0

        'CONTENT FOR VALIDITY IS : CONTAINMENT BY THE BIGGER LOOP


        Dim objs() As String

        objs = Split(c.objects, " ")

        k = UBound(objs)
        For i = 0 To k

            If objs(i).Trim <> "" Then

                For j = 0 To objects_num

                    If objects_positivity(j).object_name = objs(i).Trim Then

                        If objects_positivity(j).positivity Then
                            cnt_positive += 1
                        End If


                        If Not objects_positivity(j).positivity Then
                            cnt_negative += 1
                        End If

                    End If

                Next

            End If

        Next

        ' Example with alpha 2, bita 0 and only o3 negative: "o1 o2" gives 2 positives and 0
        ' negatives, so it is valid and solid; "o1 o2 o3" has 1 negative, so it is only valid;
        ' "o1" is not valid.
        If cnt_positive >= alpha And cnt_negative <= bita Then

            Return "valid and solid"

        ElseIf cnt_positive >= alpha Then

            Return "valid"

        ElseIf cnt_positive < alpha Then

            Return "not valid"

        End If

    End Function

    ''' <summary>
    ''' Shared work list of extent strings: bordat, DAKOTA_CLOSURE and get1closure_beta push onto
    ''' it, and init_program clears it before each run.
    ''' </summary>
    Dim stk As New Stack

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enumerates subsets of the names in C by dropping one name at a time. Each new drop-one
    ''' result is appended to TextBox1 and pushed on stk, and popping one and jumping back to repeat
    ''' continues from it until stk is empty. Example: "a b c" yields "b c", "a c" and "a b", then
    ''' their single names. C is ByRef and ends as the last subset popped.
    ''' </summary>
    Public Sub DAKOTA_CLOSURE(ByRef C As String)

        Dim dakota_local As New Collection

        'repeat until is_member(closure(x) ,C)

        'for all closures look for adding new unexisted elements

        Dim Next_Closure As String

repeat:

        Dim Obj(20) As String ' objects arr contents

        Obj = Split(C, " ")

        Dim w, part As String

        For i As Integer = 0 To UBound(Obj)
            w = ""
            For j As Integer = 0 To UBound(Obj)

                part = Obj(j).ToString.Trim

                If Not String.IsNullOrEmpty(part.Trim) Then

                    If j <> i Then
                        w = w + " " + part
                    End If

                End If

            Next

            ' Collection.Add throws on a duplicate key; the Contains check prevents that and keeps
            ' each subset from being pushed twice. Dropping a name keeps the order of the rest, so
            ' the same set always produces the same key.
            If w.Trim.Length > 0 And (Not dakota_local.Contains(w.Trim)) Then

                TextBox1.AppendText(", " + w.Trim)

                Dim cc As New concept
                cc.attributes = w.Trim

                stk.Push(w.Trim)
                dakota_local.Add(w.Trim, w.Trim)

            End If

        Next

        ' The body runs at most once per pass, popping one subset and jumping back; together with
        ' the GoTo it acts as a loop over the stack.
        While stk.Count > 0

            Next_Closure = stk.Pop.ToString

            C = Next_Closure
            GoTo repeat
        End While

    End Sub

    ''' <summary>
    ''' Walks down from the extent in c, one dropped object at a time, with stk as a depth-first
    ''' work list. For each new drop-one subset it recomputes the intent of the current c and, if c
    ''' is closed and not covered, grades it. A valid and solid concept with a nonempty intent is
    ''' printed, stored and added to PROPER. c is ByRef, so the caller's concept ends holding the
    ''' last extent popped.
    ''' </summary>
    Public Sub bordat(ByRef c As concept)


        Label6.Text = "PROCESSING..."
        Label6.Visible = True

        'choose all objects subsets and calculate closures

        ' B := B ∪ {(g ^ ↑, g ^↑ ↓)|g ∈ G }for all objects g ∈ G;
        ' while B  ̸= ∅ do
        '     (C,D) := the smallest pair from B according to the lectic order;
        '     B := B \ {(C,D)};
        '     for all objects g∈G \ D do
        '     E := (C∪{g})↑;
        '     F := E↓;
        '     if  (D∩G[:g+1))=((F\C)∩G[:g+1)) then
        '         B := B ∪ {(E,F)} end if end for end while
        ' Output: all pairs (C,D) such that C^↓=D and D↑=C;  return;


        Dim dakota As New Collection
        ' Incremented before use, so processed(0) stays empty and accepted concepts fill slots 1
        ' upward.
        Dim global_concept_index As Long

        PROPER.Clear()

repeat:

        Dim obj() As String

        ' (C,D) := the smallest pair from B according to the lectic order;
        ' B := B \ {(C,D)};

        obj = Split(c.objects, " ")

        Dim s1 As String
        Dim item_text As String

        For i As Integer = 0 To UBound(obj)

            s1 = ""

            For j As Integer = 0 To UBound(obj)

                item_text = obj(j).Trim

                If Not String.IsNullOrEmpty(item_text.Trim) Then

                    If j <> i Then
                        s1 = s1 + " " + item_text
                    End If

                End If

            Next

            ' A one-name extent yields only empty subsets, which are never pushed; this is what
            ' ends each branch of the descent.
            If s1.Trim.Length > 0 And (Not dakota.Contains(s1.Trim)) Then

                'REPEAT FOR ALL C IN D 

                get_objects_atrributes(c)

                ' 0 means not graded (not closed, or inside an accepted extent), 1 valid, 2
                ' accepted, 3 not valid; a subset is not pushed for further expansion only in
                ' states 2 and 3.
                Dim concept_state As Short = 0

                If is_concept(c) And Not processed_before(c, 1) Then

                    ' validity is recomputed for each test, and its three results exclude one
                    ' another, so at most one of these branches sets the state.
                    If validity(c) = "valid" Then

                        concept_state = 1

                    End If

                    If validity(c) = "valid and solid" And c.attributes.Trim <> "" Then


                        TextBox3.AppendText(Environment.NewLine + ">>> [(" + c.objects + "),(" + _
                                       c.attributes + ")]" + Environment.NewLine)


                        concept_state = 2

                        global_concept_index += 1

                        processed(global_concept_index) = c

                        PROPER.Add(c.attributes)

                    End If

                    If validity(c) = "not valid" Then

                        concept_state = 3

                    End If

                   
                End If

                If concept_state <> 3 And concept_state <> 2 Then
                    stk.Push(s1.Trim)
                    dakota.Add(s1.Trim, s1.Trim)
                End If

            End If

        Next

        While stk.Count > 0

            s1 = stk.Pop.ToString
            ' Replacing the extent before the jump makes the next pass derive the popped subset's
            ' intent and evaluate that subset as c.
            c.objects = s1
            GoTo repeat
        End While

    End Sub

    ''' <summary>
    ''' Takes the first nonblank name, removes it with remove_str_from_str, prints the remainder to
    ''' TextBox3, recurses on the shorter extent, then appends the name back at the end. c is ByRef,
    ''' so every level works on the same string.
    ''' </summary>
    Public Sub recursive_trvl(ByRef c As concept)

        Dim s1 As String

        While Not String.IsNullOrEmpty(c.objects.Trim)

            Dim tmp(100) As String
            tmp = Split(c.objects, " ")

            For i As Integer = 0 To UBound(tmp)

                s1 = tmp(i).ToString.Trim
                ' The loop stops at the first nonblank token, and s1 keeps that name.
                If Not String.IsNullOrEmpty(s1) Then Exit For 'get first attribute
            Next

            Dim s2 As String = c.objects
            remove_str_from_str(s1, s2)
            c.objects = s2

            TextBox3.AppendText("," + c.objects.ToString)

            recursive_trvl(c)

            c.objects = c.objects + " " + s1

        End While

        'recursive function to retrieve all visible objects

    End Sub

    'pick any new element with combinates of it
    Public Function get1closure(ByVal c As concept, ByVal n As Integer) As String

        '          a                   indexes : 4 , 1
        '        a (a) b                         2 , 2

        '        a                               2 , 1
        '        a b / a c / a b c               3 , 2
        '        a (a b) b (b b) c (b c) (c c)   4 , 3

        ' a b / a c / a d / a b c / a b d / a c d / a b c d             4 , 2
        ' a (a b) b (b b) c (b c) d (b c d) (c c) (c d) (d d)           6 , 4

        ' now just follow logically the combinatorics of strings with out any doublicated 
        ' strings also 
        ' objects alphabetic ordering ..
        ' the second loop is nothing but to add some thing like 
        ' all singulars then go with recursion

        While Not String.IsNullOrEmpty(c.objects.Trim) And n < c.objects.Trim.Length

            ' Loops only while c has names and n is below the trimmed length of c.objects. The
            ' Exit While below ends the loop after the first name is handled, so each call does
            ' one step and leaves the rest to recursion.
            Dim obj(100) As String

            Dim s1 As String

            obj = Split(c.objects, " ")

            Dim k, i As Integer

            k = UBound(obj)

            Dim b As New Collection

            For i = 0 To k

                s1 = obj(i).ToString.Trim

                If Not String.IsNullOrEmpty(s1) Then b.Add(s1)

            Next

            Dim b1 As Collection
            Dim strn As String

            Dim obj1(100) As String
            Dim k1, i1 As Integer
            Dim s2 As String

            For Each strn In b

                ' remove_str_from_str prefixes every token with a space, so removing "a" from "a
                ' b" leaves "  b" (two spaces). The remainder is added both to ai_temp and to this
                ' function's return value.
                remove_str_from_str(strn, c.objects)


                ai_temp += c.objects
                get1closure += c.objects

                b1 = New Collection
                b1.Clear()

                obj1 = New String(100) {}

                ' Appending the removed name at the end rotates the list: "a b c" becomes "  b c
                ' a".
                c.objects = c.objects + " " + strn

                obj1 = Split(c.objects, " ")

                k1 = UBound(obj1)

                For i1 = 0 To k1

                    s2 = obj1(i1).Trim

                    If Not String.IsNullOrEmpty(s2) Then b1.Add(s2)

                Next

                For Each s As String In b1

                    ' Recurses once per name in the rotated list with the bound n - 1 + trimmed
                    ' length. c is ByVal here, so get1closure_beta changes only this local copy
                    ' and the caller's concept is unaffected.
                    If Not String.IsNullOrEmpty(s.Trim) Then get1closure_beta(c, n - 1 + c.objects.Trim.Length)

                Next

                Exit While

            Next

        End While

    End Function

    ''' <summary>
    ''' Does the same single rotation step as get1closure, but c is ByRef, so the caller's extent
    ''' changes. Nothing is returned, each remainder is shown in a message box, and a remainder with
    ''' no names is pushed on the shared stk.
    ''' </summary>
    Public Sub get1closure_beta(ByRef c As concept, ByVal n As Integer)

        '          a                   indexes : 4 , 1
        '        a (a) b                         2 , 2

        '        a                               2 , 1
        '        a b / a c / a b c               3 , 2
        '        a (a b) b (b b) c (b c) (c c)   4 , 3

        ' a b / a c / a d / a b c / a b d / a c d / a b c d             4 , 2
        ' a (a b) b (b b) c (b c) d (b c d) (c c) (c d) (d d)           6 , 4

        ' now just follow logically the combinatorics of strings with out any doublicated 
        ' strings also 
        ' objects alphabetic ordering ..
        ' the second loop is nothing but to add some thing like 
        ' all singulars then go with recursion

        While Not String.IsNullOrEmpty(c.objects.Trim) And n < c.objects.Trim.Length

            Dim obj(100) As String

            Dim s1 As String

            obj = Split(c.objects, " ")

            Dim k, i As Integer

            k = UBound(obj)

            Dim b As New Collection

            For i = 0 To k

                s1 = obj(i).ToString.Trim

                If Not String.IsNullOrEmpty(s1) Then b.Add(s1)

            Next

            Dim b1 As Collection
            Dim strn As String

            Dim obj1(100) As String
            Dim k1, i1 As Integer
            Dim s2 As String

            For Each strn In b

                remove_str_from_str(strn, c.objects)


                ai_temp += c.objects

                If String.IsNullOrEmpty(c.objects.Trim) Then
                    stk.Push(c.objects)
                End If


                MsgBox(c.objects)

                b1 = New Collection
                b1.Clear()

                obj1 = New String(100) {}

                c.objects = c.objects + " " + strn

                obj1 = Split(c.objects, " ")

                k1 = UBound(obj1)

                For i1 = 0 To k1

                    s2 = obj1(i1).Trim

                    If Not String.IsNullOrEmpty(s2) Then b1.Add(s2)

                Next

                For Each s As String In b1

                    If Not String.IsNullOrEmpty(s.Trim) Then get1closure_beta(c, n - 1 + c.objects.Trim.Length)

                Next

                Exit While

            Next

        End While

    End Sub

    Public Sub objects_travel(ByVal st As String)

        Dim tmp(100) As String
        tmp = Split(st, " ")

        Dim i As Integer = UBound(tmp)

    End Sub
    ''' <summary>
    ''' Rebuilds c.attributes as the header names of every column where no object of the extent has
    ''' "0", each added with a leading space. Example: o1 = 1 1 0 and o2 = 1 0 0 under a b c, so the
    ''' extent "o1 o2" gives " a". An extent with no names gives every attribute.
    ''' </summary>
    Public Sub get_objects_atrributes(ByRef c As concept)

        ' concept c 
        'to get concept attributes acording to it,s extent

        Dim tmp() As String
        tmp = Split(c.objects, " ")

        Dim s1 As String

        Dim k, m1, l, i As Integer
        k = UBound(tmp)

        c.attributes = ""

        For m1 = 1 To attributes_num
            For l = 0 To k

                s1 = tmp(l).Trim

                For i = 1 To objects_num
                    If objects_attributes(i, 0).Trim = s1 Then

                        ' A single "0" among the extent's objects is enough to drop the attribute;
                        ' the GoTo skips the append and moves to the next column.
                        If objects_attributes(i, m1).Trim = "0" Then GoTo nxt_attr

                    End If
                Next


            Next


            c.attributes += " " + objects_attributes(0, m1).Trim

nxt_attr:

        Next

    End Sub


    ''' <summary>
    ''' Rebuilds c.objects from rows 1 to objects_num, keeping each object whose cell is not "0"
    ''' under every name in c.attributes. Each name is looked up by header text in columns 1 to
    ''' attributes_num + 1. An empty intent keeps every row.
    ''' </summary>
    Public Sub get_atrributes_objects(ByRef c As concept)

        c.objects = ""

        Dim s As String

        Dim obj(100) As String
        obj = Split(c.attributes, " ")

        Dim k, l As Integer
        k = UBound(obj)

        Dim index As Integer

        Dim i, j As Integer

        Dim key_obj As String

        For i = 1 To objects_num

            key_obj = objects_attributes(i, 0)

            For l = 0 To k

                s = obj(l).ToString.Trim

                If Not String.IsNullOrEmpty(s.Trim) Then

                    For j = 1 To attributes_num + 1
                        If objects_attributes(0, j).Trim = s Then
                            index = j
                            Exit For
                        End If
                    Next

                    If objects_attributes(i, index).ToString.Trim = "0" Then

                        GoTo nxt_obj

                    End If

                End If

            Next

            c.objects += " " + key_obj

nxt_obj:

        Next

    End Sub


    ''' <summary>
    ''' Clears the first token of c2 that contains c1, then rebuilds c2 with a space before every
    ''' token, blank ones included, so the token count stays the same. Example: c1 "b" and c2 "a b
    ''' c" give " a  c".
    ''' </summary>
    Public Sub remove_str_from_str(ByVal c1 As String, ByRef c2 As String)

        Dim tmp() As String

        tmp = Split(c2, " ")

        Dim k, i As Integer

        k = UBound(tmp)

        For i = 0 To k

            If tmp(i).Contains(c1) Then

                tmp(i) = ""
                Exit For

            End If

        Next

        c2 = ""

        For i = 0 To k

            c2 += " " + tmp(i)

        Next

    End Sub
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' End terminates the application immediately.
    ''' </summary>
    Private Sub X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X.Click
        End
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Trims the entries of a but compares them with s as given, skipping blank entries; s must
    ''' already be trimmed, and a search for "" always returns False.
    ''' </summary>
    Public Function included(ByRef a() As String, ByVal s As String) As Boolean

        included = False

        Dim i As Integer

        For i = 0 To UBound(a)

            If Not String.IsNullOrEmpty(a(i).Trim) Then
                If a(i).Trim = s Then
                    included = True
                    Exit For
                End If

            End If

        Next

    End Function

    Private Sub Button4_ControlAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ControlEventArgs)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim dlg As New SaveFileDialog()

        dlg.InitialDirectory = "c:\"
        dlg.Filter = "txt files (*.rtf)|*.rtf|All files (*.*)|*.*"
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True
        Dim txt_name As String

        If dlg.ShowDialog() = DialogResult.OK Then
            On Error GoTo err
            txt_name = dlg.FileName
            ' ".RTF" is always appended to the chosen name, so picking "data.rtf" writes
            ' "data.rtf.RTF". A failed write is reported through err.
            RichTextBox1.SaveFile(txt_name + ".RTF", RichTextBoxStreamType.RichText)
            MsgBox("DONE")

            ' Exit Sub keeps the success path out of the error handler below.
            Exit Sub
err:
            MsgBox(Err.Description)
        End If


    End Sub

    Private Sub CheckedListBox2_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)


    End Sub

    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        Dim total_neg As String
        total_neg = "NEGATIVE EXAMPLES CHOOSEN WERE:"

        ' Every entry from 0 to objects_num is reset to positive and named from column 0, so
        ' labels from a previous marking do not carry over.
        For i As Integer = 0 To objects_num

            objects_positivity(i).positivity = True
            objects_positivity(i).object_name = objects_attributes(i, 0)

        Next

        For Each index As Integer In CheckedListBox1.CheckedIndices

            total_neg += " " + CheckedListBox1.Items(index).ToString
            ' CheckedListBox1 lists table rows from 1, so list index k maps to entry k + 1.
            objects_positivity(index + 1).positivity = False

        Next

        ' When nothing was checked the text still equals its prefix, which is how the no-negatives
        ' case is detected.
        If total_neg = "NEGATIVE EXAMPLES CHOOSEN WERE:" Then total_neg = "NO NEGATIVE EXAMPLES WERE CHOOSEN !!!!"
        MsgBox(total_neg)
        Me.Button22.Visible = True

        Me.Label6.Visible = True
        Me.Label6.Text = "TIME YOU WAIT WILL DEPEND ON YOUR DATA FILE DIMENSIONS AND VALIDITY."

    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click

        ' Each run starts clean: my_tita, PROPER and TextBox3 are reset here, and init_program
        ' resets both lattice arrays and stk.
        my_tita = 0

        PROPER.Clear()
        TextBox3.Text = "PROPER FEATURES ARE: "
        init_program()

        Dim i As Short

        ' Builds the top extent from rows 1 to objects_num, each name with a leading space, so the
        ' walk starts from every object.
        For i = 1 To objects_num
            galois_lattice(0).objects = galois_lattice(0).objects + " " + objects_attributes(i, 0).Trim
        Next

        ' The intent of the top extent is computed first, then bordat descends from it.
        get_objects_atrributes(galois_lattice(0))
        bordat(galois_lattice(0))

        Me.Label6.Text = "DONE."
        Me.Label6.Visible = True


        Me.Button23.Visible = True


    End Sub


    ''' <summary>
    ''' attrs is filled by Button23 with distinct proper attribute names and read by Button28;
    ''' my_tita is the count Button28 compares with the theta thresholds.
    ''' </summary>
    Dim attrs(max_limit) As String
    Dim my_tita As Integer
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        ' writes attributes of lattice in check box 

        Dim I, J, K As Integer

        Me.CheckedListBox3.Visible = True
        Me.Label7.Visible = True

        'empty check box control
        Me.CheckedListBox3.Items.Clear()

        ' Clearing attrs to empty strings, which included skips, keeps names from an earlier click
        ' from remaining.
        For I = 0 To max_limit
            attrs(I) = ""
        Next

        If PROPER.Count = 0 Then

            MsgBox("proper attributes are null cann,t proceed !!")
            Exit Sub

        End If

        'collect all attributes and delete any duplicated

        Dim tmp() As String
        Dim pp As String

        ' Splits every stored intent and keeps each name once, in first-seen order, from attrs(0)
        ' upward; K is a local Integer, so it starts at 0 on each click.
        For Each pp In PROPER
            If Not String.IsNullOrEmpty(pp.Trim) Then

                tmp = Split(pp, " ")

                Dim s1 As String

                For J = 0 To UBound(tmp)

                    s1 = tmp(J).Trim

                    If Not String.IsNullOrEmpty(s1) Then

                        If Not included(attrs, s1) Then
                            attrs(K) = s1
                            K += 1
                        End If

                    End If

                Next

            End If

        Next

        ' The list offers every attribute of the table, not only the proper ones; Button28 counts
        ' only the checked names that are also in attrs.
        For I = 1 To attributes_num

            If objects_attributes(0, I).Trim <> "" Then
                Me.CheckedListBox3.Items.Add(objects_attributes(0, I).Trim)
            End If

        Next

        MsgBox("check the attributes that your new object satisfies , after that press :what is this ")
        Me.Button28.Visible = True

    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        ' After this, the earlier steps can be reached again only through Button1, which shows
        ' Button9 after a successful load.
        Me.Button9.Visible = False
        Me.Button22.Visible = False
        Me.Button23.Visible = False

        ' if tita+ <alpha then can't declare object as member of trained group !!
        ' use same optimization for tita- <bita
        ' else something is weird don,t touch it.

        Dim s As String
        Dim J As Short

        ' attrs holds no duplicates, so each checked name adds at most 1 to my_tita.
        my_tita = 0

        'obtain my new obj attributes from list
        For Each index As Integer In CheckedListBox3.CheckedIndices

            s = CheckedListBox3.Items(index).ToString


            For J = 0 To UBound(attrs)
                If Not String.IsNullOrEmpty(attrs(J).Trim) Then
                    If s = attrs(J) Then
                        my_tita += 1

                    End If

                End If
            Next

        Next

        ' Rejection is tested first, and acceptance needs strictly more than TITA_ALPHA. Example
        ' with TITA_BITA 1 and TITA_ALPHA 2: a count of 0 is rejected, 1 or 2 is unknown, and 3 or
        ' more belongs.
        If my_tita < TITA_BITA Then
            MsgBox("OBJECT DOESN,T BELONG TO TRAINED GROUP")
            Exit Sub
        End If


        If my_tita > TITA_ALPHA Then
            MsgBox("OBJECT BELONGS TO TRAINED GROUP")
        Else
            MsgBox("OBJECT IS UNKNOWN..SYSTEM SILENCE !")
        End If

    End Sub


    Private Sub CheckedListBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.Click

    End Sub

    Private Sub CheckedListBox3_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox3.ItemCheck

    End Sub

    Private Sub CheckedListBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedListBox3.KeyDown

    End Sub

    Private Sub CheckedListBox3_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox3.MouseCaptureChanged

    End Sub

    Private Sub CheckedListBox3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBox3.MouseMove

        ' This hint appears while the pointer moves over the list, and clicking Label6 hides it
        ' again.
        Me.Label6.Text = "WHEN YOU LEAVE ITEMS UNCHECKED THEN YOU TELL THE PROGRAM THAT YOUR OBJECT DOESN,T HAVE THESE ATTRIBUTES"
        Me.Label6.Visible = True

    End Sub

    Private Sub CheckedListBox3_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox3.Move

    End Sub

    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        Me.Label6.Visible = False
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub


End Class
