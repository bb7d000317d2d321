Marker of the sign-in stand-in: its class is LoginStub in bin/App.dll.
