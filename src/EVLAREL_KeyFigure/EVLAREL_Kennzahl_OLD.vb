' Declares four classes, each with an empty body and no members.
Namespace EVLAREL_KeyFigure
    Class old_keyfigure_calculated

    End Class
    Class old_keyfigure_measured

    End Class
    Class old_keyfigure_absoluteTerm

    End Class
    Class old_keyfigure_measured_template

    End Class

End Namespace
