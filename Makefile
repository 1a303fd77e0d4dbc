# make test: builds everything and runs the tests under Xvfb.
# make host: starts the gauge host stand-in; make run: builds and starts the program.
LIB := stubs/libDRALARA_ComGage_Control.so
# The program and the tests find the control library stand-in here.
export LD_LIBRARY_PATH := $(CURDIR)/stubs$(if $(LD_LIBRARY_PATH),:$(LD_LIBRARY_PATH))
PORT ?= 2044

.PHONY: build test run host

build: $(LIB)
	dotnet build src/ComGageControl.vbproj
	dotnet build stubs/ComGageHost/ComGageHost.vbproj

$(LIB): stubs/DRALARA_ComGage_Control.c
	gcc -Wall -shared -fPIC -o $@ $<

# -noreset: without it Xvfb resets whenever its last client leaves, and a form that opens the
# display just then fails.
test: $(LIB)
	xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test tests/ComGageControl.Tests.vbproj

run: build
	mono src/bin/Debug/net48/ComGageControl.exe

host: build
	mono stubs/ComGageHost/bin/Debug/net48/ComGageHost.exe $(PORT) ORDER-4711:SCHEME-A:STEP-1 ORDER-4712:SCHEME-B:STEP-2
