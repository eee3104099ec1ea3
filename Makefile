# Builds the stand-ins in stubs/, then the program; `make test` also runs its tests.
STUBS = stubs/libXportIO.so stubs/libcomctl32.so
export LD_LIBRARY_PATH := $(CURDIR)/stubs:$(LD_LIBRARY_PATH)

stubs/lib%.so: stubs/%.c
	cc -shared -fPIC -o $@ $<

test: $(STUBS)
	xvfb-run -a dotnet test tests

run: $(STUBS)
	dotnet build src
	mono src/bin/Debug/net48/Project1.exe

.PHONY: test run
