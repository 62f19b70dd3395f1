# RivalWatcher under Mono: `make test` builds the program, the stand-ins and the tests into build/
# and runs the tests under Xvfb with the stand-in sites running; `make run` starts the stand-in
# sites and then the program on the current DISPLAY.
SITES ?= http://127.0.0.1:8573/
NUNIT = $(shell dotnet nuget locals global-packages -l | sed "s/^global-packages: //")nunit.consolerunner/3.16.3/tools/nunit3-console.exe
RUN_KEY := $(HOME)/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run
export MONO_IOMAP := all
export MONO_BROWSER_ENGINE := webkit
export MONO_PATH := $(CURDIR)/build
export LD_LIBRARY_PATH := $(CURDIR)/build
export RIVALWATCHER_SITES := $(SITES)
# With no sound device, ALSA's null device stands in for one (stubs/sound/asound.conf).
ifeq ($(wildcard /dev/snd/pcm*),)
export ALSA_CONFIG_PATH := /usr/share/alsa/alsa.conf:$(CURDIR)/stubs/sound/asound.conf
endif

.PHONY: build test run
build:
	mkdir -p build
	gcc -shared -fPIC -O2 -o build/libkernel32.so stubs/native/kernel32.c
	gcc -shared -fPIC -O2 -o build/libuser32.so stubs/native/user32.c
	dotnet build stubs/mono-webkit/mono-webkit.vbproj
	dotnet build stubs/sites/sites.vbproj
	dotnet build tests/RivalWatcher.Tests.vbproj

# The tests write their own data file for the stand-in sites.
test: export RIVALWATCHER_SITES_DATA := $(CURDIR)/build/test-sites.ini
test: build
	mkdir -p "$(RUN_KEY)"
	touch "$(RIVALWATCHER_SITES_DATA)"
	rm -f build/display
	Xvfb -displayfd 3 -screen 0 1280x1024x24 3>build/display & xvfb=$$!; \
	mono build/sites.exe "$(RIVALWATCHER_SITES_DATA)" build/test-sites.signedin & sites=$$!; \
	while [ ! -s build/display ]; do sleep 0.1; done; export DISPLAY=:$$(cat build/display); \
	openbox & wm=$$!; sleep 1; \
	mono "$(NUNIT)" --inprocess --workers=0 --noresult $(NUNIT_ARGS) build/RivalWatcher.Tests.dll; rc=$$?; \
	kill $$sites $$wm $$xvfb; exit $$rc

run: build
	mkdir -p "$(RUN_KEY)"
	mono build/sites.exe stubs/sites/sites.ini build/sites.signedin & sites=$$!; \
	(cd build && mono RivalWatcher.exe); kill $$sites
