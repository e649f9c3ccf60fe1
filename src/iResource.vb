''' <summary>
''' A resource as a task sees it when assigning it (cTask.ResourceArrrayToResourceAssignment casts
''' its cResource to this). cResource implements it.
''' </summary>
Public Interface iResource
End Interface
