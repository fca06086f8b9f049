' Test classes run one after the other: Mono's CreateObject loads every assembly of the test folder
' to find the ProgID, and two such calls at once may fail ("Cannot create ActiveX component").
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
