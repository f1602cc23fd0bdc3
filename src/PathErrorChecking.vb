Module PathErrorchecking
    ''' <summary>
    ''' DataGridView1 and DataGridView2 are both cleared here. Only the first loop fills
    ''' DataGridView2, with one row per checked point. DataGridView1 gets only the reported
    ''' violations.
    ''' </summary>
    Sub DoWeHaveAPath(ByRef googledata As GE_Point)
        MainWindow.DataGridView1.Rows.Clear() 'Clear data grid
        MainWindow.DataGridView2.Rows.Clear()

        Dim PathViolation As Boolean = False
        Dim GEViolation As Boolean = False
        Dim i As Integer
        ' Math the GE profile >= Groundswell/objects , Dist , GE profile, GE Error + GE profile

        'Check to see if there is a violation of the GE results to terrian
        For i = 1 To googledata.NumberOfDatapoints - 2 'starts at 1 to miss the first point

            ' Indexes 1 to NumberOfDatapoints - 2 skip both end points. With 10 points, indexes 1
            ' to 8 are checked. With fewer than 3 points no rows are added. Cells fill by
            ' position, so this order must match the grid's columns. A run of failing points is
            ' listed once, at its first point: PathViolation clears only at a point that passes.
            MainWindow.DataGridView2.Rows.Add(googledata.distance(i), googledata.lat_array(i), googledata.lon_array(i), googledata.GE(i), googledata.GE_Error(i), googledata.FresnelZone(i), googledata.Groundswell(i), googledata.path(i))

            If googledata.GE(i) > googledata.path(i) And Not PathViolation Then
                PathViolation = True
                ' GEViolation stays True for the rest of the call. Once terrain is above path, the
                ' three later checks are skipped and only blocked points are listed.
                GEViolation = True

                MainWindow.DataGridView1.Rows.Add(googledata.distance(i), googledata.lat_array(i), googledata.lon_array(i), googledata.GE(i), "Path Blocked")
            ElseIf googledata.GE(i) <= googledata.path(i) Then
                PathViolation = False
            End If

        Next i

        'Check to see if there is a violation of the GE error results to terrian
        PathViolation = False
        If Not GEViolation Then
            For i = 1 To googledata.NumberOfDatapoints - 2 'starts at 1 to miss the first point
                ' Adding GE_Error first lets a point fail here even though it passed the plain
                ' terrain check.
                If (googledata.GE(i) + googledata.GE_Error(i)) > googledata.path(i) And Not PathViolation Then
                    PathViolation = True
                    MainWindow.DataGridView1.Rows.Add(googledata.distance(i), googledata.lat_array(i), googledata.lon_array(i), googledata.GE(i), "*Path Terrian Error Violation ")
                ElseIf (googledata.GE(i) + googledata.GE_Error(i)) <= googledata.path(i) Then
                    PathViolation = False
                End If

            Next i
        End If


        'Check to see if there is a violation of the GE results to  60% Fresnel Zone
        PathViolation = False
        If Not GEViolation Then
            For i = 1 To googledata.NumberOfDatapoints - 2 'starts at 1 to miss the first point
                ' This check compares against FresnelZone60 instead of path, so terrain must stay
                ' clear of that line, not just below the path.
                If googledata.GE(i) > googledata.FresnelZone60(i) And Not PathViolation Then
                    PathViolation = True
                    MainWindow.DataGridView1.Rows.Add(googledata.distance(i), googledata.lat_array(i), googledata.lon_array(i), googledata.GE(i), "*Fresnel Zone 60%")
                ElseIf googledata.GE(i) <= googledata.FresnelZone60(i) Then
                    PathViolation = False
                End If

            Next i
        End If
        'Check to see if there is a violation of the GE  error to  60% Fresnel Zone
        PathViolation = False
        If Not GEViolation Then
            For i = 1 To googledata.NumberOfDatapoints - 2 'starts at 1 to miss the first point
                If (googledata.GE(i) + googledata.GE_Error(i)) > googledata.FresnelZone60(i) And Not PathViolation Then
                    PathViolation = True
                    MainWindow.DataGridView1.Rows.Add(googledata.distance(i), googledata.lat_array(i), googledata.lon_array(i), googledata.GE(i), "*Fresnel Zone 60% GE Error")
                ElseIf (googledata.GE(i) + googledata.GE_Error(i)) <= googledata.FresnelZone60(i) Then
                    PathViolation = False
                End If

            Next i
        End If

    End Sub

End Module
