' Forms created in parallel hang or crash Mono.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
