' The programs keep one SessionSettings per process and share Application.OpenForms, so these tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
