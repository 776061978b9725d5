Namespace ConvenientLib.Common.Sqls

    Public Module DataReaderEx

        ''' <summary>
        ''' Fills target from the reader's current row: each column sets the public field or property
        ''' named like the column without its prefix up to the first "_" (ch_auto → auto), ignoring
        ''' case; columns without such a member are skipped. Works for classes and structures.
        ''' A plain module method: callers call it by simple name (SetFieldsFromStruct(model, reader));
        ''' as an extension method VB would take that call as one on the caller's own Me.
        ''' </summary>
        Public Sub SetFieldsFromStruct(ByRef target As Object, ByVal reader As IDataRecord)
            For i As Integer = 0 To reader.FieldCount - 1
                target = pelnodexModCommon.ModelMapper.SetMember(target, reader.GetName(i), reader.GetValue(i))
            Next
        End Sub

    End Module

End Namespace
