Public Interface iResource
End Interface
