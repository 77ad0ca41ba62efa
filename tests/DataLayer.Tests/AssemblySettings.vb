' The programs keep one SessionSettings per process (a shared cache and file name), so these tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
