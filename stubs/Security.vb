''' <summary>
''' Stand-in for the site's sign-in, which is outside this program: every request is taken as the
''' site's administrator, who may list, add, edit and delete.
''' </summary>
Public Class cSecurity

	Public ReadOnly Property CanList As Boolean = True

	Public ReadOnly Property CanAdd As Boolean = True

	Public ReadOnly Property CanEdit As Boolean = True

	Public ReadOnly Property CanDelete As Boolean = True

End Class
