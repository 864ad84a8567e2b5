' The jobs share one registry (Mono's file-backed one) and the stand-ins' settings, so test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
