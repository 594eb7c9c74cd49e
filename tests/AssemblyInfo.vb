' The library keeps one shared connection and one Settings.txt per process: tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
