# Sourced by test.sh and start.sh: starts the dictionary stand-in (DictionaryStub.vb) on
# localhost:8089, the port that wikiExtractSearch names, stops it when the script exits, and waits
# until it answers.
mono stubs/bin/Debug/net48/DictionaryStub.exe 8089 &
dictionary=$!
trap 'kill $dictionary 2>/dev/null' EXIT
for i in $(seq 50); do (echo > /dev/tcp/localhost/8089) 2>/dev/null && break; sleep 0.2; done
