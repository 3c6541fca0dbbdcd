' The screens run on Mono's one WinForms connection to the X server: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
