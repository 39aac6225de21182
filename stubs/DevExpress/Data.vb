' Stands in for DevExpress data processing (DevExpress.Data, DevExpress.DataProcessing), which no
' registry serves. The suite's files import these namespaces but use nothing of them.

Namespace DevExpress.Data.Filtering.Helpers
    Friend Module FilteringHelpersNamespace
    End Module
End Namespace

Namespace DevExpress.DataProcessing.InMemoryDataProcessor
    Friend Module InMemoryDataProcessorNamespace
    End Module
End Namespace
