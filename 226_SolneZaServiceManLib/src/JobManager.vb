Namespace Global.SolneZa.JobManagerInterface
    ''' <summary>
    ''' The Windows job-object service that SolneZa.JobObject.exe hands out by remoting
    ''' (tcp://127.0.0.1:&lt;port&gt;/JobManager): one job per virtual server or service, holding its
    ''' processes under memory, CPU and affinity limits. The host program implements it.
    ''' </summary>
    Public Interface JobManager
        Function CreateJob(jobId As Integer) As Boolean
        Sub SetJobLimits(jobId As Integer, maxMemory As ULong, affinity As IntPtr)
        Sub AssignServiceId(jobId As Integer, serviceId As Integer)
        Sub RemoveServiceId(jobId As Integer, serviceId As Integer)
        Sub AssignProcess(jobId As Integer, processId As Integer)
        Function GetJobServiceIds(jobId As Integer) As Integer()
        Function CreateServiceJob(serviceId As Integer) As Boolean
        Sub SetServiceLimits(serviceId As Integer, processId As Integer, memoryLimit As ULong, processMemoryLimit As ULong, cpuLimit As Integer)
    End Interface
End Namespace
