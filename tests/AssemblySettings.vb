' Mono's GDI+ (libgdiplus) is not thread-safe: the tests that draw run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
