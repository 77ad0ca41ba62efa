' Mono's System.Drawing (libgdiplus) is not safe for windows made on several threads at once, so these tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
