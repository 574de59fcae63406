' Stand-in (the vision library can't be had here): the library's data classes, which frmMain
' creates with New and the controls fill.
Namespace FVDATASLib
    Public Class FvRectangle
        Public xs, ys, xe, ye As Double
    End Class

    Public Class FvPoint
        Public x, y As Double
    End Class

    Public Class FvLineSegment
        Public xs, ys, xe, ye As Double
    End Class

    Public Class FvBlobResult
        Public area, total_area, hole_num, perim As Double
        Public center_x, center_y, x_min, x_max, y_min, y_max As Double
        Public bounding_left_x, bounding_left_y, bounding_right_x, bounding_right_y As Double
        Public bounding_top_x, bounding_top_y, bounding_bottom_x, bounding_bottom_y As Double
        Public ellipse_long, ellipse_short, ellipse_angle As Double
    End Class
End Namespace
